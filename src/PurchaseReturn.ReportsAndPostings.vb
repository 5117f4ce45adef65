' Builds purchase reports and records how much of each purchased commodity has been posted to a
' storage location. Reports clear the scratch table RateAmtTemp, fill it from PurchaseMaster
' joined to PurchaseItem for dates between dp1 and dp2, and stamp a title and the date range on
' every row. They then set Type and stPrint and open RepotPRINT. Postings compare a PurchaseItem
' quantity with the sum already stored in PurchaseItemPost, and after every save or delete dg2 is
' reloaded through showPost_Click. The shared cn, st, cmd, adp, ds1 and r are reassigned by each
' handler before use, and handlers that open cn close it in Finally.
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces one row per commodity in the date range, with summed Qty, averaged Rate and summed
    ''' Amount. Avg is unweighted: rows of Qty 10 at 20 (Amount 200) and Qty 5 at 30 (Amount 150)
    ''' give Qty 15, Rate 25, Amount 350.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        st = "select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') group by Commodity  order by 1"
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The inserts append to RateAmtTemp, so emptying it first keeps rows from an earlier
            ' report out of this one.
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "')"
            st = "insert into RateAmtTemp(iName,Qty,Rate,Amount) select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') group by Commodity  order by 1"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Every row gets the same header values: ToDate holds the report title and FromDate
            ' holds "<dp1 text> To <dp2 text>".
            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate='" & Me.dp1.Text & " To " & Me.dp2.Text & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try

        ' Type and stPrint are assigned before RepotPRINT is created and shown; the rows are
        ' listed by commodity name.
        Type = "PurchDetail-3"
        stPrint = "select * from RateAmtTemp order by iName"
        Dim rr As New RepotPRINT
        rr.Show()
    End Sub
    ''' <summary>
    ''' An empty party string makes purReport include every buyer.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        purReport("")

        Type = "PurchDetail-2"
        ' Title holds Purchase_Date, so wrapping it in cdate sorts the rows by date instead of
        ' alphabetically as text.
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim rr As New RepotPRINT
        rr.Show()
    End Sub
    ''' <summary>
    ''' Limits the detail report to the buyer named in cBuy.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        purReport(cBuy.Text)
        Type = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim rr As New RepotPRINT
        rr.Show()
    End Sub

    ''' <summary>
    ''' Writes one scratch row per purchase item in the date range. The columns are remapped: Title
    ''' gets the purchase date, Charge the PurchaseId, Remark the buyer, LoadingRate the GST plus
    ''' SGST, and Note1/Note2 the challan and vehicle. With GSTAmt 9 and SGSTAmt 9, LoadingRate
    ''' becomes "18.00". Qty is kept to three decimals and Rate to two.
    ''' </summary>
    Sub purReport(ByVal party As String)
        ' The wait cursor is restored in Finally, so it resets even when an error has been shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Only the filtered query adds "and Buyer=?", so exactly one parameter is needed in
            ' that case and none otherwise.
            If party = "" Then
                st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "')"
            Else
                st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') and Buyer=?"
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            ' OleDb matches "?" placeholders by position, so this parameter fills the single Buyer
            ' placeholder.
            If party <> "" Then cmd.Parameters.AddWithValue("?", party)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate='" & Me.dp1.Text & " To " & Me.dp2.Text & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only shown. The calling button still opens the report on whatever
            ' RateAmtTemp now holds.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the commodity list each time comm2 is clicked, using the items of the purchase in
    ''' cNo. cNo must be numeric because it is converted with CDbl.
    ''' </summary>
    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm2.Click

        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        st = "select  * from PurchaseItem where PurchaseId=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        ' With no items, both grids are bound to an empty DataSet so they appear cleared. comm2
        ' keeps its previous entries.
        If r = 0 Then
            MsgBox(" No Item Present.")
            ds1 = New DataSet
            dg1.DataSource = ds1
            dg2.DataSource = ds1
        Else

            comm2.Items.Clear()
            For i = 0 To r - 1
                ' The second column of PurchaseItem supplies the text that YetToPost later matches
                ' against Commodity.
                comm2.Items.Add(ds.Tables("cha").Rows(i).Item(1))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the purchased quantity minus the quantity already posted for one purchase and
    ''' commodity, or -999 when no such item exists. Purchased 100 with postings of 30 and 45
    ''' returns 25.
    ''' </summary>
    Function YetToPost(ByVal pid As String, ByVal cnam As String) As Double
        Dim s, t, p As Double
        st = "select  * from PurchaseItem where PurchaseId=? and Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(pid))
        adp.SelectCommand.Parameters.AddWithValue("?", cnam)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        t = 0
        If r <> 0 Then
            ' Only the first matching row is used. Its fifth column is taken as the purchased
            ' quantity, and the text is converted implicitly to Double.
            t = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            Return -999
        End If
        st = "select  sum(Qty) from PurchaseItemPost where PurchaseId=? and Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(pid))
        adp.SelectCommand.Parameters.AddWithValue("?", cnam)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        s = 0
        ' SUM over no posting rows still returns one row holding null, whose text is empty, so s
        ' stays 0 and the full quantity remains to post.
        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then s = ds1.Tables("cha").Rows(0).Item(0).ToString

        p = t - s
        Return p
    End Function

    ''' <summary>
    ''' Choosing a commodity clears the location and posting quantity, then shows the quantity still
    ''' to post in yetQ.
    ''' </summary>
    Private Sub sec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm2.SelectedIndexChanged


        Dim p As Double = YetToPost(cNo.Text, comm2.Text)
        sit.Text = ""
        posQ.Text = 0
        If p = -999 Then
            MsgBox("Invalid Item.")
            Exit Sub
        Else
            yetQ.Text = p
        End If

    End Sub

    ''' <summary>
    ''' Shows every posting of the purchase in dg2, ordered by commodity then location. Save and
    ''' delete call it to refresh the grid.
    ''' </summary>
    Private Sub showPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showPost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        st = "select Commodity,Location,Qty from PurchaseItemPost where PurchaseId=? order by Commodity,Location"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        ds1 = New DataSet
        dg2.DataSource = ds1
        r = adp.Fill(ds1, "cha")
        dg2.DataSource = ds1
        dg2.DataMember = "cha"
    End Sub
    ''' <summary>
    ''' Removes the posting identified by PurchaseId, commodity and location. The validation also
    ''' requires a buyer and a nonzero posQ, although the delete does not use them.
    ''' </summary>
    Private Sub delePost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delePost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        If posQ.Text = 0 Or comm2.Text = "" Or cBuy.Text = "" Or sit.Text = "" Or posQ.Text = 0 Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If


        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from PurchaseItemPost where PurchaseId=? and Commodity=? and Location=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Me.cNo.Text))
            cmd.Parameters.AddWithValue("?", Me.comm2.Text)
            cmd.Parameters.AddWithValue("?", Me.sit.Text)
            r = cmd.ExecuteNonQuery
            ' r is the number of rows deleted, so 0 means nothing matched the three keys.
            If r = 0 Then MsgBox("No Posting Found.") Else MsgBox("Successfully Deleted.")
            showPost_Click(sender, e)
        Catch ex As Exception
            MsgBox("Improper Data. " & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order: the item must exist, must have quantity left, and posQ must not exceed
    ''' what is left; the fields are checked only after that. With 25 left, a posQ of 30 gives 25 −
    ''' 30 &lt; 0 and is refused. A posQ of 25 is accepted, and the next attempt then reports the
    ''' item as fully posted.
    ''' </summary>
    Private Sub savePost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savePost.Click

        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If

        Dim yet As Double = YetToPost(cNo.Text, comm2.Text)
        If yet = -999 Then
            MsgBox("Invalid Item.")
            Exit Sub
        ElseIf yet = 0 Then
            MsgBox("Item Fully Posted.")
            Exit Sub
        ElseIf yet - Val(Me.posQ.Text) < 0 Then
            MsgBox("Item Wrongly Posted. Check it properly.")
            Exit Sub

        End If

        If posQ.Text = 0 Or comm2.Text = "" Or cBuy.Text = "" Or sit.Text = "" Or posQ.Text = 0 Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If


        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Values are inserted by column position: PurchaseId, the cdat text embedded in the
            ' SQL, buyer, invoice detail, tno, commodity, unit, location and quantity. This
            ' depends on PurchaseItemPost's column order.
            st = "insert into PurchaseItemPost values(?,'" & Me.cdat.Text & "',?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Me.cNo.Text))
            cmd.Parameters.AddWithValue("?", Me.cBuy.Text)
            cmd.Parameters.AddWithValue("?", Me.invDetail.Text)
            cmd.Parameters.AddWithValue("?", Me.tno.Text)
            cmd.Parameters.AddWithValue("?", Me.comm2.Text)
            cmd.Parameters.AddWithValue("?", Me.uni.Text)
            cmd.Parameters.AddWithValue("?", Me.sit.Text)
            cmd.Parameters.AddWithValue("?", CDbl(Me.posQ.Text))
            cmd.ExecuteNonQuery()
            MsgBox("Successfully Posted.")
            showPost_Click(sender, e)

        Catch ex As Exception
            ' Any exception from the insert is reported under this message, with the exception
            ' text appended.
            MsgBox("Already Present." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reports every item of the purchase whose posted total differs from its purchased quantity,
    ''' using the same two queries as YetToPost.
    ''' </summary>
    Private Sub checkPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkPost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        st = "select  * from PurchaseItem where PurchaseId=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            MsgBox("No Item in the Purchase.")
            Exit Sub
        End If

        Dim msg As String = ""
        For i = 0 To r - 1
            Dim intName As String = ds1.Tables("cha").Rows(i).Item(1).ToString
            Dim yuiQ As Double = ds1.Tables("cha").Rows(i).Item(4).ToString
            Dim p As Double, y As Integer

            st = "select  sum(Qty) from PurchaseItemPost where PurchaseId=? and Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            adp.SelectCommand.Parameters.AddWithValue("?", intName)
            ds2 = New DataSet
            y = adp.Fill(ds2, "cha")
            p = 0
            ' A null sum, meaning nothing has been posted yet, leaves p at 0.
            If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then p = ds2.Tables("cha").Rows(0).Item(0).ToString
            Dim vgjhg As Double = yuiQ - p
            ' Any nonzero difference is listed, so quantities posted beyond the purchase appear as
            ' negative amounts.
            If vgjhg <> 0 Then
                msg = msg & intName & ", yet not to post quantity=" & vgjhg & Environment.NewLine
            End If
        Next
        If msg = "" Then msg = "No Posting Required for the Purchase."

        MsgBox(msg)
    End Sub

    ''' <summary>
    ''' Lists and totals the selected dg2 cells. When every cell is selected, only a message is
    ''' shown and no total is computed. Selecting 2.5 and 3 shows "Total:(2) = 5.5".
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim SelectedCount As Int32 = dg2.GetCellCount(DataGridViewElementStates.Selected)
        If SelectedCount > 0 Then
            System.Windows.Forms.MessageBox.Show("No of cells selected=" & SelectedCount)
            Dim SelectedAllCells As Boolean = dg2.AreAllCellsSelected(True)
            If SelectedAllCells Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & SelectedCount, "Selected Cells")
            Else

                Try
                    Dim builder As New System.Text.StringBuilder()
                    'Get the Total.
                    Dim total As Double = 0
                    For i As Int32 = 0 To SelectedCount - 1
                        builder.Append("Item ").Append(i + 1).Append(" : ").Append(dg2.SelectedCells(i).Value.ToString())
                        ' The cell text is added to a Double by implicit conversion. A non-numeric
                        ' or empty cell throws and ends in the "Invalid Data." message.
                        total += 0 + dg2.SelectedCells(i).Value.ToString()
                        builder.Append(Environment.NewLine)
                    Next
                    ' Format returns a string that is converted back to Double, so trailing zeros
                    ' are dropped from the displayed total.
                    total = Format(total, "0.00000")
                    builder.Append("Total:(" & SelectedCount & ") = " & total)
                    Dim sd As New Sum_Display
                    sd.t1.Text = builder.ToString
                    sd.Text = "Selected Cells Values."
                    sd.Show()
                    sd.Show()
                Catch
                    MsgBox("Invalid Data.")

                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires both a PurchaseId and a buyer. It makes sure a Photo folder exists under the
    ''' application folder, then opens SetDocumentChall with bno set to the PurchaseId.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If cNo.Text.Trim = "" Or cBuy.Text = "" Then MsgBox(" Empty Field Data.") : Exit Sub
        If cNo.Text <> "" Then
            If Not System.IO.Directory.Exists(Application.StartupPath & "\Photo") Then System.IO.Directory.CreateDirectory(Application.StartupPath & "\Photo")
            Dim se As New SetDocumentChall
            se.bno = cNo.Text
            se.Show()
        Else
            MsgBox("PurchaseId Not Given.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The location list is reloaded from the distinct CommoLocation entries on every click, so
    ''' newly added locations appear at once.
    ''' </summary>
    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.Click

        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        sit.Items.Clear()
        For i = 0 To r - 1
            sit.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Opens Material_PO with the entered PO number copied into its own po_no box.
    ''' </summary>
    Private Sub viewPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewPO.Click
        If po_no.Text.Trim = "" Then
            MsgBox(" Empty PO NO.")
            Exit Sub
        End If

        Dim m As New Material_PO
        m.po_no.Text = po_no.Text
        m.Show()

    End Sub
    ''' <summary>
    ''' Loads the same distinct location list into TyNa.
    ''' </summary>
    Private Sub other_loca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles other_loca.Click
        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        TyNa.Items.Clear()
        For i = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub po_no_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles po_no.SelectedIndexChanged

    End Sub

    Private Sub ctim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes the current time as two-digit 24-hour fields, so 9:05:03 becomes "09:05:03".
        ctim.Text = Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
    End Sub

    Private Sub ctim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Loads the distinct RefNo values already used in PurchaseMaster, and shows any error in a
    ''' message box.
    ''' </summary>
    Private Sub RefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try
            st = "select distinct RefNo from PurchaseMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            RefNo.Items.Clear()
            For i = 0 To r - 1
                RefNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub RefNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.SelectedIndexChanged

    End Sub

    Private Sub crem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub invDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles invDetail.Click

    End Sub

    Private Sub invDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles invDetail.SelectedIndexChanged

    End Sub

    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

End Class
