' Computes a stock balance for each GRN and, from those balances, a valued stock report. filter
' and Button1_Click share the form-level OleDb connection cn: each opens it if it is closed and
' closes it in its Finally. filter empties and refills the scratch table Issue_ItemTemp with one
' row per GRN, commodity and location, then shows that table in dg1. Button1_Click reads
' Issue_ItemTemp to revalue the purchase lines it copies into PurchasePrint, exports them to PDF
' and opens RepotPRINT. summery_Click turns the commodity and location boxes into a pair of
' queries for filterSumm, and the routines pass work through form fields such as st, adp, cmd,
' ds1, stPrint and [Type].
Imports CrystalDecisions.Shared
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss must return the GRN number in column 0. flagin 1 takes commodity and location from
    ''' columns 1 and 2, flagin 2 takes commodity from column 1 and location from God, and flagin 3
    ''' takes commodity from cnam and location from column 1. Any other flagin leaves both empty, so
    ''' every sum below is filtered on empty strings.
    ''' </summary>
    Public Sub filter(ByVal ss As String, ByVal flagin As Integer)
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The table is emptied first so the grid and Button1_Click see only this run's
            ' balances; if ss then returns no rows, the table stays empty.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dsList As New DataSet
            ' Fill returns the number of rows added. The Exit Sub below still runs the Finally,
            ' which closes cn and resets the cursor.
            Dim recCount As Integer = adp.Fill(dsList, "cha")
            If recCount = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            Dim grnno, commodity, itemLocation, unit, commoditySql, locationSql As String
            Dim dsUnit, dsPur, dsPurRet, dsIssue, dsIssueRet, dsTrIn, dsTrOut, dsDamage As DataSet
            Dim unitFound, purFound, purRetFound, issueFound, issueRetFound, trInFound, trOutFound, damageFound As Integer
            Dim purchaseQty, purchaseRetQty, issueQty, issueRetQty, transferIn, transferOut, damageQty, balanceQty As Double
            For k As Integer = 0 To recCount - 1
                grnno = dsList.Tables("cha").Rows(k).Item(0).ToString
                commodity = ""
                itemLocation = ""
                If flagin = 1 Then
                    commodity = dsList.Tables("cha").Rows(k).Item(1).ToString
                    itemLocation = dsList.Tables("cha").Rows(k).Item(2).ToString
                End If
                If flagin = 2 Then
                    commodity = dsList.Tables("cha").Rows(k).Item(1).ToString
                    itemLocation = God.Text
                End If
                If flagin = 3 Then
                    commodity = cnam.Text
                    itemLocation = dsList.Tables("cha").Rows(k).Item(1).ToString
                End If
                ' Doubling single quotes lets a value such as 5' pipe sit inside the quoted
                ' literals as 5'' pipe. grnno is concatenated unquoted, so it must be a numeric
                ' value for the GRNno comparisons.
                commoditySql = Replace(commodity, "'", "''")
                locationSql = Replace(itemLocation, "'", "''")

                unit = ""
                st = "select * from CommoLocation where Commodity='" & commoditySql & "'"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsUnit = New DataSet
                unitFound = adp.Fill(dsUnit, "cha")
                ' The unit is column 4 of the first CommoLocation row for the commodity, or empty
                ' when there is none.
                If unitFound <> 0 Then unit = dsUnit.Tables("cha").Rows(0).Item(4).ToString

                ' Each movement query sums Qty for the same commodity, location and GRN. With no
                ' matching rows, Sum still returns one row holding null, whose ToString is empty,
                ' so the quantity stays 0 instead of failing in CDbl.
                st = "select Sum(Qty) from PurchaseItem  where Commodity='" & commoditySql & "' and Location='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsPur = New DataSet
                purFound = adp.Fill(dsPur, "cha")
                purchaseQty = 0
                If dsPur.Tables("cha").Rows(0).Item(0).ToString <> "" Then purchaseQty = CDbl(dsPur.Tables("cha").Rows(0).Item(0).ToString)

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity='" & commoditySql & "' and Location='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsPurRet = New DataSet
                purRetFound = adp.Fill(dsPurRet, "cha")
                purchaseRetQty = 0
                If dsPurRet.Tables("cha").Rows(0).Item(0).ToString <> "" Then purchaseRetQty = CDbl(dsPurRet.Tables("cha").Rows(0).Item(0).ToString)

                st = "select Sum(Qty) from Issue_Item  where Commodity='" & commoditySql & "' and Location='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsIssue = New DataSet
                issueFound = adp.Fill(dsIssue, "cha")
                issueQty = 0
                If dsIssue.Tables("cha").Rows(0).Item(0).ToString <> "" Then issueQty = CDbl(dsIssue.Tables("cha").Rows(0).Item(0).ToString)

                st = "select Sum(Qty) from Issue_ItemRetu  where Commodity='" & commoditySql & "' and Location='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsIssueRet = New DataSet
                issueRetFound = adp.Fill(dsIssueRet, "cha")
                issueRetQty = 0
                If dsIssueRet.Tables("cha").Rows(0).Item(0).ToString <> "" Then issueRetQty = CDbl(dsIssueRet.Tables("cha").Rows(0).Item(0).ToString)

                ' Transfers in match the location against ToLocation, while transfers out join
                ' SiteToSiteMaster and match FromLocation. One transfer therefore counts as out of
                ' its source and into its destination.
                st = "select Sum(Qty) from SiteToSiteItem  where Commodity='" & commoditySql & "' and ToLocation='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsTrIn = New DataSet
                trInFound = adp.Fill(dsTrIn, "cha")
                transferIn = 0
                If dsTrIn.Tables("cha").Rows(0).Item(0).ToString <> "" Then transferIn = CDbl(dsTrIn.Tables("cha").Rows(0).Item(0).ToString)

                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity='" & commoditySql & "' and FromLocation='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsTrOut = New DataSet
                trOutFound = adp.Fill(dsTrOut, "cha")
                transferOut = 0
                If dsTrOut.Tables("cha").Rows(0).Item(0).ToString <> "" Then transferOut = CDbl(dsTrOut.Tables("cha").Rows(0).Item(0).ToString)

                st = "select Sum(Qty) from Issue_ItemDamage  where Commodity='" & commoditySql & "' and Location='" & locationSql & "' and GRNno=" & grnno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDamage = New DataSet
                damageFound = adp.Fill(dsDamage, "cha")
                damageQty = 0
                If dsDamage.Tables("cha").Rows(0).Item(0).ToString <> "" Then damageQty = CDbl(dsDamage.Tables("cha").Rows(0).Item(0).ToString)

                ' Each quantity is rounded to three decimals before being combined, so
                ' floating-point noise stays out of the balance and the inserted values.
                purchaseQty = CDbl(Format(purchaseQty, "0.000"))
                issueRetQty = CDbl(Format(issueRetQty, "0.000"))
                transferIn = CDbl(Format(transferIn, "0.000"))
                purchaseRetQty = CDbl(Format(purchaseRetQty, "0.000"))
                issueQty = CDbl(Format(issueQty, "0.000"))
                transferOut = CDbl(Format(transferOut, "0.000"))
                damageQty = CDbl(Format(damageQty, "0.000"))
                ' Receipts add and outflows subtract. For example, purchase 10, issue return 1,
                ' transfer in 2, purchase return 0.5, issue 4, transfer out 3 and damage 0.25 give
                ' 10+1+2-0.5-4-3-0.25 = 5.25.
                balanceQty = CDbl(Format(purchaseQty + issueRetQty + transferIn - purchaseRetQty - issueQty - transferOut - damageQty, "0.000"))

                ' stPrint keeps only the last row's summary, and it is shown only when the
                ' read-back below finds no rows.
                stPrint = commodity & " => Purchase Qty=" & purchaseQty & ", Issue Qty=" & issueQty & ", Damage Qty=" & damageQty & ", Stock Qty=" & balanceQty
                ' Values are positional and must follow Issue_ItemTemp's column order, with the
                ' last two filled with 0 and an empty string. A failed insert is swallowed, so
                ' that GRN is simply absent from the grid and from Button1_Click.
                Try
                    st = "insert into Issue_ItemTemp values(" & grnno & ",'" & commoditySql & "','" & Replace(unit, "'", "''") & "','" & locationSql & "'," & purchaseQty & "," & issueRetQty & "," & transferIn & "," & issueQty & "," & purchaseRetQty & "," & transferOut & "," & damageQty & "," & balanceQty & ",0,'')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next

            ' The explicit column list fixes the grid indexes used below: 1 is Commodity, 2 is
            ' Unit, 3 is Location and 4 is PurchaseQty. Freezing column 4 keeps columns 0 to 4
            ' visible while scrolling sideways.
            st = "select GRNno,Commodity,Unit,Location,PurchaseQty,IssueReturn,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsList = New DataSet
            recCount = adp.Fill(dsList, "cha")
            If recCount = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If
            dg1.DataSource = dsList
            dg1.DataMember = "cha"
            dg1.Columns(1).Width = 250
            dg1.Columns(2).Width = 50
            dg1.Columns(3).Width = 150
            dg1.Columns(4).Frozen = True
            co2.Text = "No.of Record Found:" & recCount
        Catch ex As Exception
            MsgBox("Opening Balance not set.")
        Finally
            cn.Close()
            ' The cursor is reset on every exit path, including the early Exit Sub calls.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' details_Click runs first. The delete further down keeps only GRNs present in
        ' Issue_ItemTemp at that moment, so the report values whatever balances that table then
        ' holds.
        details_Click(sender, e)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If

        st = "delete from PurchasePrint"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        ' PurchasePrint is rebuilt as one row per purchase item with the master columns first. The
        ' item columns read by position in the loop therefore move if PurchaseMaster's column
        ' count changes.
        st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) order by Commodity,m.PurchaseId"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        st = "update PurchasePrint set Note1='Period Upto Date'"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        Try
            st = "delete from PurchasePrint where GRNno not in(select GRNno from Issue_ItemTemp)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from PurchasePrint order by GRNno"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' r holds the row count of PurchasePrint after the filtering delete and bounds the
            ' loop.
            r = adp.Fill(ds1, "cha")

            Dim chcktot As Integer = 0
            Dim DepotFound As Integer = 0
            Dim chllnqty, itemrate, ChamAmt, itemTotAmt, lesschrg, amtNet, gstrate, cgstrate, lessRate As Double
            Dim grnno, billdat, chalnno, supnam, item, uno, Remark As String
            For k As Integer = 0 To r - 1
                Try

                    grnno = ds1.Tables("cha").Rows(k).Item(21).ToString

                    ' Column 23 is the value matched against Issue_ItemTemp.GRNno and used in the
                    ' update's filter.
                    chalnno = ds1.Tables("cha").Rows(k).Item(23).ToString
                    item = ds1.Tables("cha").Rows(k).Item(24).ToString
                    itemrate = CDbl(ds1.Tables("cha").Rows(k).Item(25).ToString)
                    ChamAmt = CDbl(ds1.Tables("cha").Rows(k).Item(30).ToString)
                    gstrate = CSng(ds1.Tables("cha").Rows(k).Item(27).ToString)
                    cgstrate = CSng(ds1.Tables("cha").Rows(k).Item(33).ToString)
                    st = "select *  from Issue_ItemTemp  where GRNno=" & chalnno
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    DepotFound = adp.Fill(dsDepo, "cha")
                    ' A GRN with no temp rows keeps its original purchase figures; GoTo l jumps
                    ' straight to Next.
                    If DepotFound = 0 Then GoTo l 'Not DepotFound %%%%%%%%%%%%%%%%%%%%%%%%%%
                    ' The GRN's stock is the BalanceQty of its Issue_ItemTemp rows, one for each
                    ' location it lies at.
                    chllnqty = dsDepo.Tables("cha").Compute("sum(BalanceQty)", "")
                    ' The less amount in column 30 is divided by the column 24 value and scaled to
                    ' the current stock. For example, less amount 10, column 24 value 8 and stock
                    ' 4 give 10/8*4 = 5.00, and a rate of 50 gives an amount of 200.00.
                    lesschrg = CDbl(Format(ChamAmt / item * chllnqty, "0.00"))
                    itemTotAmt = CDbl(Format(itemrate * chllnqty, "0.00"))
                    ' gstrate and cgstrate arrive as percentages and are overwritten with amounts.
                    ' With 9 and 9 on 200, each becomes 18, and the net is 200+18+18-5 = 231.00.
                    gstrate = gstrate * itemTotAmt / 100
                    cgstrate = cgstrate * itemTotAmt / 100
                    amtNet = CDbl(Format(itemTotAmt + gstrate + cgstrate - lesschrg, "0.00"))

                    ' The update hits every PurchasePrint row with that GRN. An error anywhere in
                    ' the row is swallowed, which leaves that row's purchase values unchanged.
                    st = "update PurchasePrint set Qty=" & chllnqty & ",Amount=" & Format(itemTotAmt, "0.00") & ",GSTAmt=" & gstrate & ",SGSTAmt=" & cgstrate & ",LessAmt=" & lesschrg & ",NetAmt=" & Format(amtNet, "0.00") & " where GRNno=" & chalnno
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                End Try
l:          Next

            ' The recalculated rows are reloaded by commodity into table INV, the data source for
            ' the StockAmountGRN report.
            st = "select * from PurchasePrint order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            r = adp.Fill(pds, "INV")

            Dim rptDoc As New StockAmountGRN
            rptDoc.SetDataSource(pds.Tables("INV"))

            ' The PDF goes to a fixed path. Export errors are ignored, so the report window below
            ' still opens.
            Try
                Dim diskOpts As New DiskFileDestinationOptions
                Dim pdfWordOpts As New PdfRtfWordFormatOptions
                diskOpts.DiskFileName = "D:\ZALBERA-StockReport.pdf"
                With rptDoc.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = diskOpts
                    .FormatOptions = pdfWordOpts
                End With
                rptDoc.Export()
            Catch ex1 As Exception
            End Try

            ' The query text is left in stPrint and the mode in [Type] before RepotPRINT is shown.
            ' dg1 is cleared by binding it to an empty DataSet.
            st = "select * from PurchasePrint order by Commodity"
            stPrint = st
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            [Type] = "StockValue"
            Dim chm As New RepotPRINT
            chm.Show()

        Catch ex As Exception
            ' Exit Sub still runs the Finally, so cn is closed.
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Only the query text is built here; filterSumm does the data work.
    ''' </summary>
    Private Sub summery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summery.Click
        Me.Cursor = Cursors.WaitCursor
        Dim stold As String
        Dim b As String = ""
        Dim flagin As Integer = 0
        ' Both box values are quote-escaped once for reuse in every query branch.
        Dim cnamSql As String = Replace(cnam.Text, "'", "''")
        Dim godSql As String = Replace(God.Text, "'", "''")
        ' An empty box and NA both mean no filter. Neither filled gives flagin 0, both filled
        ' gives 1, only location gives 2 and only commodity gives 3. For example, God = Store A
        ' with cnam = NA selects flagin 2.
        If (God.Text = "" Or God.Text = "NA") And (cnam.Text = "" Or cnam.Text = "NA") Then
            flagin = 0
            ' The commodity list unions purchases, site-to-site transfers and issue returns, so a
            ' commodity reached only by transfer or return is still included.
            st = "select distinct Commodity from PurchaseItem union select distinct Commodity from SiteToSiteItem union select distinct Commodity from Issue_ItemRetu"
            b = "select Commodity,Unit,Location, sum(PurchaseQty) as Purchase, sum(IssueReturn) as Issue_Return, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Deamage, sum(BalanceQty) as Balance, sum(NewIssueQty) as Issue_Return_Out from Issue_ItemTemp  group by Commodity,Unit,Location order by 1"
        ElseIf (God.Text <> "" And God.Text <> "NA") And (cnam.Text <> "" And cnam.Text <> "NA") Then
            flagin = 1
            st = "select  distinct Commodity from PurchaseItem where Commodity='" & cnamSql & "' and Location='" & godSql & "' " & " union select distinct Commodity from SiteToSiteItem  where Commodity='" & cnamSql & "' and ToLocation='" & godSql & "'" & " union select distinct Commodity from Issue_ItemRetu  where Commodity='" & cnamSql & "' and Location='" & godSql & "'"
            b = "select Commodity,Unit,Location, sum(PurchaseQty) as Purchase, sum(IssueReturn) as Issue_Return, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Deamage, sum(BalanceQty) as Balance, sum(NewIssueQty) as Issue_Return_Out from Issue_ItemTemp where Commodity='" & cnamSql & "' and Location='" & godSql & "' group by Commodity,Unit,Location order by 1"

        ElseIf (cnam.Text = "" Or cnam.Text = "NA") Then
            flagin = 2
            st = "select distinct Commodity  from PurchaseItem where Location='" & godSql & "'  " & " union select distinct Commodity  from SiteToSiteItem  where ToLocation='" & godSql & "'" & " union select distinct Commodity  from Issue_ItemRetu  where Location='" & godSql & "'"
            b = "select Commodity,Unit,Location, sum(PurchaseQty) as Purchase, sum(IssueReturn) as Issue_Return, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Deamage, sum(BalanceQty) as Balance, sum(NewIssueQty) as Issue_Return_Out from Issue_ItemTemp where Location='" & godSql & "' group by Commodity,Unit,Location order by 1"
        Else
            flagin = 3
            st = "select  distinct Commodity from PurchaseItem where Commodity='" & cnamSql & "' union select  distinct Commodity from SiteToSiteItem where Commodity='" & cnamSql & "' union select  distinct Commodity from Issue_ItemRetu where Commodity='" & cnamSql & "'"
            b = "select Commodity,Unit,Location, sum(PurchaseQty) as Purchase, sum(IssueReturn) as Issue_Return, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Deamage, sum(BalanceQty) as Balance, sum(NewIssueQty) as Issue_Return_Out from Issue_ItemTemp where Commodity='" & cnamSql & "' group by Commodity,Unit,Location order by 1"

        End If
        ' In every branch, b groups Issue_ItemTemp by commodity, unit and location and sums each
        ' movement column; the WaitCursor set above is still active when filterSumm is called.
        filterSumm(st, b, flagin)

    End Sub
End Class
