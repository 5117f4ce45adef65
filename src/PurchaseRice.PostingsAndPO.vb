' Records how much of each purchased commodity is posted to each storage location, reports what is
' still unposted, loads a purchase order's header and item rows with the purchase items linked to
' it, and refills drop-down lists with distinct values from the database. Picking a commodity
' shows its remaining quantity from YetToPost. Saving checks the entry against that figure and
' inserts a posting, and deleting removes one; both then redraw the posting grid through
' showPost_Click. Double clicking a posting row loads it back into the entry fields. All handlers
' share the class-level query, adapter, dataset and row-count fields, so each one overwrites
' whatever the last left there.
Imports System.IO

Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Private Sub sec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm2.SelectedIndexChanged
        ' YetToPost returns -999 for an item it cannot match. The location and posting quantity
        ' are cleared before that check, so a failed selection still leaves no stale entry behind.
        Dim ret As Double = YetToPost(cNo.Text, comm2.Text)
        sit.Text = ""
        posQ.Text = 0
        If ret = -999 Then
            MsgBox("Invalid Item.")
            Return
        End If

        yetQ.Text = ret


    End Sub

    Private Sub showPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showPost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Return
        End If
        ' The column order Commodity, Location, Qty is what dg2_CellDoubleClick reads as cells 0,
        ' 1 and 2, so it must not change.
        st = "select Commodity,Location,Qty from PurchaseItemPost where PurchaseId=? order by Commodity,Location"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        ds1 = New DataSet
        dg2.DataSource = ds1
        r = adp.Fill(ds1, "cha")
        dg2.DataSource = ds1
        dg2.DataMember = "cha"


    End Sub
    Private Sub delePost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delePost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Return
        End If
        ' All four fields are needed because the delete below matches on the purchase, commodity
        ' and location together.
        If posQ.Text = 0 Or comm2.Text = "" Or cBuy.Text = "" Or sit.Text = "" Or posQ.Text = 0 Then
            MsgBox(" Empty Data.")
            Return
        End If

        Try


            ' Opening only when closed lets the handler run whatever state it finds; the Finally
            ' block always closes it again.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every posting row for that purchase, commodity and location is removed, so
            ' duplicates go in one call.
            st = "delete from PurchaseItemPost where PurchaseId=? and Commodity=? and Location=?"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", comm2.Text)
            cmd.Parameters.AddWithValue("?", sit.Text)
            r = cmd.ExecuteNonQuery
            ' ExecuteNonQuery gives the affected row count; 0 means nothing matched.
            If r = 0 Then MsgBox("No Posting Found.") Else MsgBox("Successfully Deleted.")
            ' The grid refresh runs while the connection is still open; Fill leaves an open
            ' connection open, and Finally closes it afterwards.
            showPost_Click(sender, e)
        Catch ex As Exception
            MsgBox("Improper Data. " & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub savePost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savePost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Return
        End If
        ' Example: 40 still to post and 50 entered gives 40 - 50 = -10, which is refused; entering
        ' exactly 40 gives 0 and is accepted. Val turns non-numeric text into 0, which the
        ' empty-data check below then rejects.
        Dim retQ As Double = YetToPost(cNo.Text, comm2.Text)
        If retQ = -999 Then
            MsgBox("Invalid Item.")
            Return
        End If
        If retQ = 0 Then
            MsgBox("Item Fully Posted.")
            Return
        End If
        If retQ - Val(posQ.Text) < 0 Then
            MsgBox("Item Wrongly Posted. Check it properly.")
            Return
        End If


        If posQ.Text = 0 Or comm2.Text = "" Or cBuy.Text = "" Or sit.Text = "" Or posQ.Text = 0 Then
            MsgBox(" Empty Data.")
            Return
        End If

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The nine positional values bind in the table's column order, so the order of the
            ' AddWithValue calls below must match the PurchaseItemPost columns.
            st = "insert into PurchaseItemPost values(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", cBuy.Text)
            cmd.Parameters.AddWithValue("?", invDetail.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", comm2.Text)
            cmd.Parameters.AddWithValue("?", uni.Text)
            cmd.Parameters.AddWithValue("?", sit.Text)
            cmd.Parameters.AddWithValue("?", posQ.Text)
            cmd.ExecuteNonQuery()
            MsgBox("Successfully Posted.")
            showPost_Click(sender, e)
        Catch ex As Exception
            ' Every exception, whatever its cause, is reported under this message with its details
            ' appended.
            MsgBox("Already Present." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Ordered quantity minus posted quantity is checked for every item of the purchase, and only
    ''' the differences that are not zero are listed.
    ''' </summary>
    Private Sub checkPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkPost.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Return
        End If
        st = "select  * from PurchaseItem where PurchaseId=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            MsgBox("No Item in the Purchase.")
            Return
        End If
        Dim msg As String = ""
        For i As Integer = 0 To r - 1
            ' Column 1 of PurchaseItem is read as the commodity and column 4 as the ordered
            ' quantity.
            Dim item As String = ds1.Tables("cha").Rows(i).Item(1).ToString
            Dim qty As Double = ds1.Tables("cha").Rows(i).Item(4).ToString
            ' This reuses the shared query and adapter fields, so after the loop they hold the
            ' last sum query.
            st = "select  sum(Qty) from PurchaseItemPost where PurchaseId=? and Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", item)
            ds2 = New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")
            Dim qtyP As Double = 0
            ' SUM over no postings gives one row with a null value, which prints as empty and
            ' leaves qtyP at 0. Example: ordered 100 and posted 60 + 30 leaves 10 listed; posted
            ' 110 leaves -10, also listed because the test is only for not equal to zero.
            If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then qtyP = ds2.Tables("cha").Rows(0).Item(0).ToString
            Dim pend As Double = qty - qtyP
            If pend <> 0 Then msg &= item & ", yet not to post quantity=" & pend & Environment.NewLine

        Next
        If msg = "" Then msg = "No Posting Required for the Purchase."
        MsgBox(msg)


    End Sub



    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dg2_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Try
            ' Header clicks give RowIndex -1, and the grid's last row is also refused.
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Return
            End If
            ' Cells 0 to 2 match the Commodity, Location, Qty order of showPost's select. After a
            ' PO selection, dg2 holds Material_PO_item columns, so the double click is refused.
            If dg2.ColumnCount <> 3 OrElse dg2.Columns(0).Name <> "Commodity" OrElse dg2.Columns(1).Name <> "Location" OrElse dg2.Columns(2).Name <> "Qty" Then
                MsgBox("Selection is wrong. Show posted items first.")
                Return
            End If
            comm2.Text = dg2.Rows(e.RowIndex).Cells(0).Value.ToString
            sit.Text = dg2.Rows(e.RowIndex).Cells(1).Value.ToString
            posQ.Text = dg2.Rows(e.RowIndex).Cells(2).Value.ToString
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally

        End Try
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Adds up the values of the selected cells and shows them in a Sum_Display window. When
        ' every cell is selected, only the counts are shown and nothing is added.
        Dim c As Integer = dg2.GetCellCount(DataGridViewElementStates.Selected)
        If (c > 0) Then
            MessageBox.Show("No of cells selected=" & c)
            If dg2.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & c, "Selected Cells")
            Else

                Try
                    Dim sb As New System.Text.StringBuilder

                    Dim sum As Double = 0

                    For i As Integer = 0 To c - 1

                        sb.Append("Item " & i + 1 & " : " & dg2.SelectedCells().Item(i).Value.ToString)
                        ' Adding a string to a Double converts it to a number; any non-numeric
                        ' cell throws and ends in "Invalid Data". Example: cells 2.5 and 3 give
                        ' "Total:(2) = 5.5".
                        sum = sum + 0 + dg2.SelectedCells().Item(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next

                    ' Format returns text such as "5.50000", which is converted back into the
                    ' Double, rounding it to five decimals, so 0.1234567 becomes 0.12346.
                    sum = Format(sum, "0.00000")
                    sb.Append("Total:" & "(" & c & ") = " & sum)

                    Dim oSums As Sum_Display = New Sum_Display

                    oSums.t1.Text = sb.ToString
                    oSums.Text = "Selected Cells Values."
                    oSums.Show()
                    oSums.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")

                End Try
            End If
        End If
    End Sub

    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        ' A purchase id and cBuy value are both required before the document window opens.
        If cNo.Text.Trim = "" Or cBuy.Text = "" Then
            MsgBox(" Empty Field Data.")
            Return
        End If
        If cNo.Text <> "" Then

            ' The Photo folder under the startup path is created first, so the document window
            ' opened next finds it in place.
            If Not Directory.Exists(Application.StartupPath & "\Photo") Then
                Directory.CreateDirectory(Application.StartupPath & "\Photo")
            End If

            Dim doc As SetDocumentChall = New SetDocumentChall
            doc.bno = cNo.Text
            doc.Show()
        Else
            MsgBox("PurchaseId Not Given.")
        End If

    End Sub

    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.Click
        ' The location list is rebuilt from the database on every click, so newly added locations
        ' appear without reopening the form.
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


    Private Sub viewPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewPO.Click
        If (po_no.Text.Trim = "") Then
            MsgBox(" Empty PO NO.")
            Return
        End If
        Dim mat As Material_PO = New Material_PO()
        mat.po_no.Text = po_no.Text
        mat.Show()

    End Sub

    Private Sub other_loca_Click(ByVal sender As Object, ByVal e As EventArgs) Handles other_loca.Click
        ' The same distinct location query fills TyNa instead of sit.
        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        TyNa.Items.Clear()
        For i = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next

    End Sub

    Private Sub po_no_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles po_no.SelectedIndexChanged
        ' Nothing is loaded while the loading flag is set.
        If loading Then Exit Sub

        ' The chosen PO number is kept in ke and written back after init, so the lookups below use
        ' it whatever init does to the box.
        Dim ke As String = po_no.Text
        init()
        po_no.Text = ke
        Try
            Dim ds As DataSet
            Try
                ds = New DataSet
                st = "select * from Material_PO_Master where Po_NO=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
                r = adp.Fill(ds, "chal")
                If r <> 0 Then


                    ' Columns 1, 2, 3 and 16 of Material_PO_Master fill the date, cBuy, cAdd and
                    ' RefNo boxes, so this depends on that table's column order.
                    po_Date.Text = ds.Tables("chal").Rows(0).Item(1).ToString
                    cBuy.Text = ds.Tables("chal").Rows(0).Item(2).ToString
                    cAdd.Text = ds.Tables("chal").Rows(0).Item(3).ToString
                    RefNo.Text = ds.Tables("chal").Rows(0).Item(16).ToString
                    st = "select * from Material_PO_item where po_NO=?"

                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
                    ds = New DataSet
                    ' After this load dg2 holds purchase order item columns rather than postings,
                    ' which is why dg2_CellDoubleClick checks the column names.
                    dg2.DataSource = ds
                    r = adp.Fill(ds, "cha")
                    co2.Text = "No.=" & r
                    dg2.DataSource = ds
                    dg2.DataMember = "cha"
                    ' The commodity list is filled from column 1 of the purchase order items.
                    comm.Items.Clear()
                    For i = 0 To r - 1
                        comm.Items.Add(ds.Tables("cha").Rows(i).Item(1).ToString)
                    Next
                End If


                ' The linked purchase items load even when no PO header was found, so dg1 always
                ' shows the current PO's purchases, possibly none.
                ds = New DataSet
                dg1.DataSource = ds
                st = "select * from PurchaseItem where PurchaseId in (select PurchaseId from PurchaseMaster where PO_NO=?)"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
                r = adp.Fill(ds, "chal")
                If r <> 0 Then

                End If
                co.Text = "No.=" & r
                dg1.DataSource = ds
                dg1.DataMember = "chal"

            Catch ex As Exception
                ' One Catch covers both loads, so a failure in the header query also skips the
                ' purchase item grid.
                MsgBox("Duplicate WO No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
            Finally

            End Try
        Finally

        End Try

    End Sub


    Private Sub ctim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctim.Click
        ' Clicking stamps the current time as 24-hour HH:mm:ss.
        ctim.Text = "" & Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
    End Sub

    Private Sub ctim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctim.TextChanged

    End Sub

    Private Sub RefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try


            ' Past reference numbers are offered by rebuilding the list from PurchaseMaster on
            ' each click; any error is shown in full.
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

    Private Sub crem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crem.Click

        Try


            ' The remark list is rebuilt from the distinct remarks already stored in
            ' PurchaseMaster.
            st = "select distinct Remark from PurchaseMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            crem.Items.Clear()
            For i = 0 To r - 1
                crem.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub crem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crem.SelectedIndexChanged

    End Sub

    Private Sub invDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles invDetail.Click
        Try


            ' The challan detail list is rebuilt on each click from the distinct values already
            ' stored in PurchaseMaster.
            st = "select distinct ChallanDetails from PurchaseMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            invDetail.Items.Clear()
            For i = 0 To r - 1
                invDetail.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub invDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles invDetail.SelectedIndexChanged

    End Sub


End Class
