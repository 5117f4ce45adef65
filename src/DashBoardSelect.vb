' Builds a stock dashboard for one grn or po value. It copies matching rows from the purchase,
' return, issue, transfer and damage tables into scratch print tables, binds each table to its own
' grid and shows the row count beside it. On load, the checked radio control picks the mode: with
' rd22, the grn field drives all seven grids; with rd11, only dg1 is filled for po, and gr
' collects a value from each of its rows. Picking an entry in gr reloads dg2 to dg7 for that
' value. Every block opens the shared cn if it is closed and closes it in its Finally, so the
' blocks run one after another and each leaves the connection closed.
Imports System.Data.OleDb
Public Class DashBoardSelect
    ''' <summary>
    ''' Filter values read by the Load handler: grn when rd22 is checked, po when rd11 is checked.
    ''' Both are Long and default to 0, so they need to be assigned before the form loads. Left at
    ''' 0, they just filter on GRNno=0 or PO_NO=0. Being numeric, they are written into the SQL as
    ''' plain digits with no quotes.
    ''' </summary>
    Public grn, po As Long
    ''' <summary>
    ''' Only closes the form; nothing is written to the database here.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The rd22 and rd11 checks are separate If blocks rather than an If/Else. If both were
    ''' checked, both branches would run, and the rd11 branch would refill dg1 last.
    ''' </summary>
    Private Sub CodeSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If rd22.Checked = True Then
            ' Each block follows the same clear, copy and read pattern: delete every row from a
            ' scratch print table, insert the rows for grn with INSERT ... SELECT, then read the
            ' whole scratch table back. Clearing first is what keeps rows from an earlier grn out
            ' of the grid.
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from PurchasePrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' INSERT without a column list maps by position. So all PurchaseMaster columns
                ' followed by these item columns, in this order, must line up with the columns of
                ' PurchasePrint. The ORDER BY applies to the rows being inserted; the read-back
                ' below has no ORDER BY of its own.
                st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) and GRNno=" & grn & " order by Commodity,m.PurchaseId"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from PurchasePrint"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                ' DataSource is set before Fill and again after it; DataMember then picks the
                ' "cha" table inside the DataSet as the rows to show.
                dg1.DataSource = dsDepo
                ' Fill returns the number of rows it added, and that count is what co1 displays.
                r = adp.Fill(dsDepo, "cha")
                co1.Text = r
                dg1.DataSource = dsDepo
                dg1.DataMember = "cha"

            Catch ex As Exception
                ' A failure anywhere in this block is reported with the full exception text. The
                ' following blocks still run, because each one has its own Try.
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try

            ' PurchasePrint is reused here for the return rows. Deleting it does not empty dg1,
            ' because dg1 stays bound to the earlier DataSet, which already holds its own copy of
            ' the purchase rows.
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from PurchasePrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Same select list as the purchase insert, but taken from PurchaseMasterRetu and
                ' PurchaseItemRetu. The return tables therefore need the same column layout for
                ' the positional insert into PurchasePrint to fit.
                st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt  from PurchaseMasterRetu m,PurchaseItemRetu i where (m.PurchaseId=i.PurchaseId) and GRNno=" & grn & " order by Commodity,m.PurchaseId"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from PurchasePrint"
                adp = New OleDbDataAdapter(st, cn)
                ' dsDepo is replaced rather than refilled, so the DataSet already bound to dg1
                ' keeps the purchase rows while this new one holds the returns.
                dsDepo = New DataSet
                dg2.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co2.Text = r
                dg2.DataSource = dsDepo
                dg2.DataMember = "cha"

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' Issue rows for grn go through Issue_Print the same way.
                st = "delete from Issue_Print"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Issue_Master and Issue_Item are joined on Issue_Id. The master columns come
                ' first, then GRNno, Commodity, Unit, Qty and Location, matching Issue_Print by
                ' position.
                st = "insert into Issue_Print select m.*,GRNno,Commodity,Unit,Qty,Location  from Issue_Master m,Issue_Item i where (m.Issue_Id=i.Issue_Id) and GRNno=" & grn & " order by Commodity,m.Issue_Id"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from Issue_Print"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg3.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co3.Text = r
                dg3.DataSource = dsDepo
                dg3.DataMember = "cha"

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from Issue_PrintRetu"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Issue returns are joined on Return_Id instead of Issue_Id. Otherwise the layout
                ' matches the issue insert, so Issue_PrintRetu must have the same shape as
                ' Issue_Print.
                st = "insert into Issue_PrintRetu select m.*,GRNno,Commodity,Unit,Qty,Location  from Issue_MasterRetu m,Issue_ItemRetu i where (m.Return_Id=i.Return_Id) and GRNno=" & grn & " order by Commodity,m.Return_Id"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from Issue_PrintRetu"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg4.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co4.Text = r
                dg4.DataSource = dsDepo
                dg4.DataMember = "cha"

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from SiteToSitePrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Transfers are filtered on GRNno and sorted by TransferDate passed through cdate.
                ' A date kept as text therefore orders as a date rather than character by
                ' character.
                st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where GRNno=" & grn & " and m.ID=i.ID order by cdate(TransferDate)"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from SiteToSitePrint"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg5.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co5.Text = r
                dg5.DataSource = dsDepo
                dg5.DataMember = "cha"

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try


            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from Issue_PrintDamage"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Damage rows are ordered by Commodity and then by Damage_Date converted with
                ' cdate, so each commodity's damages appear in date order.
                st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where GRNno=" & grn & "  and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from Issue_PrintDamage"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg6.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co6.Text = r
                dg6.DataSource = dsDepo
                dg6.DataMember = "cha"

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try

            ' Computes a stock balance for every GRNno, Commodity and Location triple tied to grn,
            ' keeps the positive ones in Issue_ItemTemp and shows them in dg7.
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' Issue_ItemTemp is emptied first, so dg7 never mixes in balances from an earlier
                ' run.
                st = "delete from  Issue_ItemTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' UNION returns each distinct GRNno, Commodity and Location triple once. Locations
                ' come from purchase lines and from transfer destinations, so stock that only
                ' arrived by transfer still gets a row. Example: cement bought at Site A and
                ' cement transferred to Site B give two triples, while a second purchase line of
                ' cement at Site A adds none.
                st = "select  GRNno,Commodity,Location from PurchaseItem where GRNno=" & grn & " union select  GRNno,Commodity,ToLocation from SiteToSiteItem where GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                Dim dsK As New DataSet
                Dim nK As Integer
                nK = adp.Fill(dsK, "cha")
                ' With no purchase or incoming-transfer rows there is nothing to balance. Exit Sub
                ' still runs the Finally, so cn is closed, and dg7 keeps whatever it showed
                ' before.
                If nK = 0 Then
                    MsgBox("No Stock Present for the Item.")
                    Exit Sub
                End If
                Dim p2, p3, p4 As String
                ' j1 to op hold the seven summed quantities for the current triple and are reset
                ' to 0 before each query. The k variables receive the Fill counts.
                Dim j1, j2, j3, j4, j5, j9, j10, op As Double
                Dim k1, k2, k3, k4, k5, k6 As Integer
                Dim grnNo As String
                For i As Integer = 0 To nK - 1
                    ' grnNo is read from the union row as a string and concatenated into each SUM
                    ' query below, while Commodity and Location are bound as parameters.
                    grnNo = dsK.Tables("cha").Rows(i).Item(0).ToString
                    p2 = ""
                    p3 = "" 'For Location
                    p2 = dsK.Tables("cha").Rows(i).Item(1).ToString
                    p3 = dsK.Tables("cha").Rows(i).Item(2).ToString
                    p4 = ""
                    ' The unit is taken from the fifth column of the first CommoLocation row for
                    ' this commodity. With no such row, p4 stays empty and an empty unit is
                    ' stored.
                    st = "select * from CommoLocation where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    ' OleDb binds ? placeholders by position, not by name, so parameters must be
                    ' added in the same order as the ? marks appear; the @ names are only labels.
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    Dim dss As New DataSet
                    Dim ns As Integer
                    ns = adp.Fill(dss, "cha")
                    If ns <> 0 Then
                        p4 = dss.Tables("cha").Rows(0).Item(4).ToString
                    End If

                    ' A SUM without GROUP BY always returns exactly one row, holding NULL when
                    ' nothing matches. NULL's ToString is an empty string, which is why the check
                    ' is against "" and j1 stays 0 in that case.
                    st = "select Sum(Qty) from PurchaseItem  where Commodity=? and Location=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                    Dim ds As New DataSet
                    k1 = adp.Fill(ds, "cha")
                    j1 = 0.0
                    If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j1 = ds.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Purchase returns at this location reduce stock (j3).
                    st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                    Dim dsu As New DataSet
                    k3 = adp.Fill(dsu, "cha")
                    j3 = 0.0
                    If dsu.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j3 = dsu.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Issues out of this location reduce stock (j4).
                    st = "select Sum(Qty) from Issue_Item  where Commodity=? and Location=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                    Dim dsn As New DataSet
                    k4 = adp.Fill(dsn, "cha")
                    j4 = 0.0
                    If dsn.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j4 = dsn.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Issue returns bring quantity back into stock (j5).
                    st = "select Sum(Qty) from Issue_ItemRetu  where Commodity=? and Location=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                    Dim ods As New DataSet
                    k5 = adp.Fill(ods, "cha")
                    j5 = 0.0
                    If ods.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j5 = ods.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Transfers in are matched on the item's ToLocation, so no join to the master
                    ' table is needed (j2).
                    st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and ToLocation=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@ToLocation", p3)
                    Dim dt As New DataSet
                    k2 = adp.Fill(dt, "cha")
                    j2 = 0.0
                    If dt.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j2 = dt.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Transfers out join SiteToSiteMaster on ID and match FromLocation rather than
                    ' ToLocation, giving the quantity sent away from this location (j9).
                    st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromLocation=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@FromLocation", p3)
                    Dim dss1 As New DataSet
                    k6 = adp.Fill(dss1, "cha")
                    j9 = 0.0
                    If dss1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        j9 = dss1.Tables("cha").Rows(0).Item(0).ToString
                    End If

                    ' Damaged quantity at this location reduces stock (op). k6 takes this Fill
                    ' count, replacing the one from the transfer-out query.
                    st = "select Sum(Qty) from Issue_ItemDamage  where Commodity=? and Location=? and GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                    adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                    Dim dsx As New DataSet
                    k6 = adp.Fill(dsx, "cha")
                    op = 0.0
                    If dsx.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        op = dsx.Tables("cha").Rows(0).Item(0).ToString
                    End If
                    ' Balance is purchases plus issue returns plus transfers in, minus purchase
                    ' returns, issues, transfers out and damage. Example: 100 + 5 + 20 - 10 - 40 -
                    ' 15 - 3 = 57. Format rounds to two decimals as a string, which converts back
                    ' to Double on assignment, so 57 gives "57.00" and then 57.
                    j10 = Format(j1 + j5 + j2 - j3 - j4 - j9 - op, "0.00")
                    ' stPrint is overwritten on every pass, so after the loop it describes only
                    ' the last triple. It is shown below only when no triple ended with a positive
                    ' balance.
                    stPrint = p2 & " => Purchase Qty=" & j1 & ", Issue Qty=" & j4 & ", Damage Qty=" & op & ", Stock Qty=" & j10
                    Try
                        ' Only positive balances are stored. A triple that nets to 0 or less, such
                        ' as 20 received and 20 issued, never reaches dg7. An error from this
                        ' insert is caught here, so the loop moves on to the next triple.
                        If j10 > 0 Then
                            ' VALUES is positional: GRNno, the three bound ? marks for Commodity,
                            ' Unit and Location, then purchase, issue return, transfer in, issue,
                            ' purchase return, transfer out, damage, balance, a 0 and an empty
                            ' string. The table's column order has to follow this sequence.
                            st = "insert into Issue_ItemTemp values(" & grnNo & ",?,?,?," & j1 & "," & j5 & "," & j2 & "," & j4 & "," & j3 & "," & j9 & "," & op & "," & j10 & "," & 0 & ",'')"
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@Commodity", p2)
                            cmd.Parameters.AddWithValue("@Unit", p4)
                            cmd.Parameters.AddWithValue("@Location", p3)
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception

                    End Try
                Next
                st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"

                ' Columns are named explicitly, so dg7's columns run 0 GRNno, 1 Commodity, 2 Unit,
                ' 3 Location, 4 PurchaseQty and onward. The width and freeze settings below rely
                ' on that order.
                st = "select GRNno,Commodity,Unit,Location,PurchaseQty,IssueReturn,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
                adp = New OleDbDataAdapter(st, cn)
                dsK = New DataSet
                dg7.DataSource = dsK
                nK = adp.Fill(dsK, "cha")
                ' No positive balance for any triple leaves the table empty. The last triple's
                ' summary is then shown instead, and dg7 gets no DataMember.
                If nK = 0 Then
                    MsgBox(stPrint)
                    Exit Sub
                End If
                dg7.DataMember = "cha"
                ' Widths favour Commodity (250) and Location (150) over the short Unit column
                ' (50).
                dg7.Columns(1).Width = 250
                dg7.Columns(2).Width = 50
                dg7.Columns(3).Width = 150
                ' Freezing PurchaseQty keeps it, together with the identifying columns to its
                ' left, in view while the quantity columns scroll horizontally.
                dg7.Columns(4).Frozen = True
                co7.Text = nK

            Catch ex As Exception
                ' Any failure in the balance block is reported with an opening-balance message
                ' followed by the exception text.
                MsgBox("Opening Balance not set." & ex.ToString)
            Finally
                cn.Close()
            End Try

        End If
        ' Looks up purchases by PO_NO = po instead of by GRNno and fills only dg1. The other grids
        ' are loaded once a value is picked in gr.
        If rd11.Checked = True Then
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from PurchasePrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) and PO_NO=" & po & " order by Commodity,m.PurchaseId"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Ordered by GRNno, so the rows, and the gr entries built from them, follow GRNno
                ' order.
                st = "select * from PurchasePrint order by GRNno"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg1.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co1.Text = r
                dg1.DataSource = dsDepo
                dg1.DataMember = "cha"
                ' gr is cleared so entries from an earlier load do not remain. One entry is added
                ' per row from the column at index 23, so a value that appears on several rows is
                ' listed that many times.
                gr.Items.Clear()
                For i As Integer = 0 To r - 1
                    gr.Items.Add(dsDepo.Tables("cha").Rows(i).Item(23).ToString)
                Next

            Catch ex As Exception
                MsgBox(" Database error:" & ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reloads dg2 through dg7 for the value picked in gr, repeating the grn blocks of the load
    ''' handler with gr1 as the filter. dg1 is not touched, so it keeps showing the po purchases.
    ''' </summary>
    Private Sub gr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gr.SelectedIndexChanged
        ' gr.Text is converted to Integer implicitly, before any Try. Text that is not a whole
        ' number therefore raises out of this handler instead of showing a message box.
        Dim gr1 As Integer = gr.Text
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' PurchasePrint is cleared for the return rows. dg1's DataSet still holds its own copy
            ' of the po rows, so that grid is unaffected.
            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Returns are selected by GRNno = gr1. gr1 is an Integer, so it is written into the
            ' SQL as plain digits.
            st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt  from PurchaseMasterRetu m,PurchaseItemRetu i where (m.PurchaseId=i.PurchaseId) and GRNno=" & gr1 & " order by Commodity,m.PurchaseId"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from PurchasePrint"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Issues for gr1 replace whatever Issue_Print held, including rows left from the load
            ' handler's grn.
            st = "delete from Issue_Print"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into Issue_Print select m.*,GRNno,Commodity,Unit,Qty,Location  from Issue_Master m,Issue_Item i where (m.Issue_Id=i.Issue_Id) and GRNno=" & gr1 & " order by Commodity,m.Issue_Id"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Issue_Print"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg3.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co3.Text = r
            dg3.DataSource = dsDepo
            dg3.DataMember = "cha"

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Issue returns for gr1, joined on Return_Id as in the load handler.
            st = "delete from Issue_PrintRetu"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into Issue_PrintRetu select m.*,GRNno,Commodity,Unit,Qty,Location  from Issue_MasterRetu m,Issue_ItemRetu i where (m.Return_Id=i.Return_Id) and GRNno=" & gr1 & " order by Commodity,m.Return_Id"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Issue_PrintRetu"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg4.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co4.Text = r
            dg4.DataSource = dsDepo
            dg4.DataMember = "cha"

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Transfers for gr1, sorted by the converted TransferDate.
            st = "delete from SiteToSitePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where GRNno=" & gr1 & " and m.ID=i.ID order by cdate(TransferDate)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SiteToSitePrint"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg5.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co5.Text = r
            dg5.DataSource = dsDepo
            dg5.DataMember = "cha"

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try


        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Damage rows for gr1, sorted by commodity and then by converted Damage_Date.
            st = "delete from Issue_PrintDamage"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where GRNno=" & gr1 & "  and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Issue_PrintDamage"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg6.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co6.Text = r
            dg6.DataSource = dsDepo
            dg6.DataMember = "cha"

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try

        ' Same balance computation as the load handler, driven by gr1. Issue_ItemTemp is emptied
        ' first, so only gr1's triples appear in dg7.
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Triples come from purchase locations and transfer destinations for gr1. UNION drops
            ' repeated triples.
            st = "select  GRNno,Commodity,Location from PurchaseItem where GRNno=" & gr1 & " union select  GRNno,Commodity,ToLocation from SiteToSiteItem where GRNno=" & gr1
            adp = New OleDbDataAdapter(st, cn)
            Dim dsK As New DataSet
            Dim nK As Integer
            nK = adp.Fill(dsK, "cha")
            ' When gr1 has no purchase or incoming-transfer rows, the handler stops here, and the
            ' Finally still closes cn.
            If nK = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim p2, p3, p4 As String
            Dim j1, j2, j3, j4, j5, j9, j10, op As Double
            Dim k1, k2, k3, k4, k5, k6 As Integer
            ' This local grn is a String and hides the grn field inside this block, so the queries
            ' below use the value read from each union row rather than the field.
            Dim grn As String
            For i As Integer = 0 To nK - 1
                grn = dsK.Tables("cha").Rows(i).Item(0).ToString
                p2 = ""
                p3 = "" 'For Location
                p2 = dsK.Tables("cha").Rows(i).Item(1).ToString
                p3 = dsK.Tables("cha").Rows(i).Item(2).ToString
                p4 = ""
                st = "select * from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                ' The first CommoLocation match supplies the unit; none leaves it empty.
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                Dim dss As New DataSet
                Dim ns As Integer
                ns = adp.Fill(dss, "cha")
                If ns <> 0 Then
                    p4 = dss.Tables("cha").Rows(0).Item(4).ToString
                End If

                ' As before, the ? marks are bound in the order the parameters are added, and a
                ' NULL sum leaves the quantity at 0.
                st = "select Sum(Qty) from PurchaseItem  where Commodity=? and Location=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                Dim ds As New DataSet
                k1 = adp.Fill(ds, "cha")
                j1 = 0.0
                If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j1 = ds.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                Dim dsu As New DataSet
                k3 = adp.Fill(dsu, "cha")
                j3 = 0.0
                If dsu.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j3 = dsu.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from Issue_Item  where Commodity=? and Location=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                Dim dsn As New DataSet
                k4 = adp.Fill(dsn, "cha")
                j4 = 0.0
                If dsn.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j4 = dsn.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from Issue_ItemRetu  where Commodity=? and Location=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                Dim ods As New DataSet
                k5 = adp.Fill(ods, "cha")
                j5 = 0.0
                If ods.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j5 = ods.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and ToLocation=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@ToLocation", p3)
                Dim dt As New DataSet
                k2 = adp.Fill(dt, "cha")
                j2 = 0.0
                If dt.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j2 = dt.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Transfers out are matched on FromLocation through the join with
                ' SiteToSiteMaster.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromLocation=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@FromLocation", p3)
                Dim dss1 As New DataSet
                k6 = adp.Fill(dss1, "cha")
                j9 = 0.0
                If dss1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    j9 = dss1.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from Issue_ItemDamage  where Commodity=? and Location=? and GRNno=" & grn
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", p2)
                adp.SelectCommand.Parameters.AddWithValue("@Location", p3)
                Dim dsx As New DataSet
                k6 = adp.Fill(dsx, "cha")
                op = 0.0
                If dsx.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    op = dsx.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' Example: 50 purchased, 0 issue returns, 10 transferred in, 5 returned to the
                ' supplier, 30 issued, 20 transferred out and 5 damaged gives 50 + 0 + 10 - 5 - 30
                ' - 20 - 5 = 0. That triple is then skipped by the check below.
                j10 = Format(j1 + j5 + j2 - j3 - j4 - j9 - op, "0.00")
                stPrint = p2 & " => Purchase Qty=" & j1 & ", Issue Qty=" & j4 & ", Damage Qty=" & op & ", Stock Qty=" & j10
                Try
                    If j10 > 0 Then
                        ' The positional VALUES order must match the column order of
                        ' Issue_ItemTemp, the same as in the load handler.
                        st = "insert into Issue_ItemTemp values(" & grn & ",?,?,?," & j1 & "," & j5 & "," & j2 & "," & j4 & "," & j3 & "," & j9 & "," & op & "," & j10 & "," & 0 & ",'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@Commodity", p2)
                        cmd.Parameters.AddWithValue("@Unit", p4)
                        cmd.Parameters.AddWithValue("@Location", p3)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception

                End Try
            Next
            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"

            ' Reads the stored triples back in Commodity and Location order for dg7, using the
            ' same column order as the load handler.
            st = "select GRNno,Commodity,Unit,Location,PurchaseQty,IssueReturn,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            adp = New OleDbDataAdapter(st, cn)
            dsK = New DataSet
            dg7.DataSource = dsK
            nK = adp.Fill(dsK, "cha")
            ' Unlike the load handler, this path ends silently when no triple has a positive
            ' balance. stPrint is updated but not displayed here.
            If nK = 0 Then
                Exit Sub
            End If
            dg7.DataMember = "cha"
            dg7.Columns(1).Width = 250
            dg7.Columns(2).Width = 50
            dg7.Columns(3).Width = 150
            ' PurchaseQty and the columns to its left stay in place while the later quantity
            ' columns scroll.
            dg7.Columns(4).Frozen = True
            co7.Text = nK

        Catch ex As Exception
            ' Failures in the balance block are reported with this prefix and the full exception
            ' text.
            MsgBox("Error Balance not set." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
