Imports System.Runtime.InteropServices

Public Class IssueRetu
    ''' <summary>
    ''' r is overwritten by nearly every Fill and ExecuteNonQuery call in this form, taking the
    ''' number of rows returned or affected, so read it only right after the call that set it.
    ''' </summary>
    Dim pid, qt, ur, r, pp3 As Integer

    ''' <summary>
    ''' st holds the SQL text last built by a handler, and ss holds the text of a max() result while
    ''' nextId or Button5_Click turn it into the next id.
    ''' </summary>
    Dim par, m_t, rema, st, ss, qtyModify As String
    Dim dd1 As DataSet
    Dim lds As DataSet

    ''' <summary>
    ''' Fills the four dropdowns from the database, then calls new_inv_Click so the form opens
    ''' cleared, with the next free return id already proposed.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Each block below follows the same pattern: Fill returns the row count into r, the
            ' list is cleared, and one item per row is added from column 0 as text.
            st = "select distinct Location from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            loc2.Items.Clear()
            For i = 0 To r - 1
                loc2.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select distinct RefNo from Issue_MasterRetu order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            RefNo.Items.Clear()
            For i = 0 To r - 1
                RefNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select  Return_Id from Issue_MasterRetu order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            Rno.Items.Clear()
            For i = 0 To r - 1
                Rno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select distinct Issue_Id from Issue_Master order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

            ' new_inv_Click reloads the Rno list again and calls nextId, so Rno.Text ends up as
            ' the largest stored Return_Id plus 1.
            new_inv_Click(sender, e)
            cnam1.Focus()
            Exit Sub

        Catch ex As Exception
            MsgBox(" Initial Entry." & ex.ToString)
        Finally
            ' Fill opens and closes the connection itself when it finds it closed, so this Close
            ' matters only if something left cn open.
            cn.Close()

        End Try
    End Sub

    Private Sub cnam1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnam1.Click

    End Sub

    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus along a chain: qty to rem1, rem1 to btnsave, and btnsave back to cnam1, so
    ''' lines can be keyed in without the mouse.
    ''' </summary>
    Private Sub txtrem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rem1.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnsave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Adds one returned item line to the current return. The quantity is checked against the
    ''' issued quantity first. Then the row is inserted and dg2 is refreshed with all lines of this
    ''' return.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Try
            Dim ds As DataSet
            Dim r1 As Integer
            Dim rems As Double

            If loc2.Text = "" Or qty.Text = "" Then
                MsgBox(" Empty Return-Location/Quantity.")
                Exit Sub
            End If

            ' Sums what this same return already holds for this GRN line. Returns of the GRN saved
            ' under other Return_Ids are not part of this sum.
            st = "select sum(Qty) from Issue_ItemRetu where Return_Id=? and GRNno=?"
            ds = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(Rno.Text))
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            r = adp.Fill(ds, "cha")

            ' What is already returned of this line, if anything, plus this quantity.
            rems = Val(ds.Tables("cha").Rows(0).Item(0).ToString)
            ' qty.Text is converted to Double implicitly. Example: issued 10, already returned 4,
            ' entering 7 gives 11 > 10 and is refused; entering 6 gives 10 and is accepted.
            rems = rems + qty.Text
            ' issqty is only set by a double-click on a dg1 row. The check therefore compares
            ' against the line last picked from the issue grid.
            If rems > Val(issqty.Text) Then
                MsgBox("Return-Qty Higher than Issue-Qty.")
                Exit Sub
            End If

            ' ExecuteNonQuery needs an open connection, unlike the adapter fills above, so the
            ' connection is opened here.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' OleDb binds ? placeholders by position, not name. The seven AddWithValue calls must
            ' follow the table's column order: return id, commodity, unit, quantity, remark,
            ' return location, GRN number.
            st = "insert into Issue_ItemRetu values(?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.Parameters.AddWithValue("?", uni1.Text)
            cmd.Parameters.AddWithValue("?", CDbl(qty.Text))
            cmd.Parameters.AddWithValue("?", rem1.Text)
            cmd.Parameters.AddWithValue("?", loc2.Text)
            cmd.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            r1 = cmd.ExecuteNonQuery()

            ' Rno.Text is concatenated straight into the SQL, so it must hold a number for this
            ' refresh to succeed.
            st = "select Return_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemRetu where Return_Id=" & Rno.Text
            dispRetu(st)

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub btnsave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnsave.KeyDown
        If e.KeyCode = Keys.Enter Then
            cnam1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only top-row digits, keypad digits, Backspace, Enter, period and the keypad decimal pass.
    ''' Any other key, including arrows, Tab and Delete, empties the whole box and is suppressed.
    ''' </summary>
    Private Sub txtq1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qty.KeyDown

        If (((e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) And (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9)) And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter) And e.KeyCode <> Keys.OemPeriod And e.KeyCode <> Keys.Decimal Then
            MsgBox("Enter A Number")
            qty.Text = ""
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Enter Then
            rem1.Focus()
        End If
    End Sub

    Private Sub sit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sit.Click

    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Saves the return header. nextId runs first and replaces Rno.Text with the largest Return_Id
    ''' plus 1, so the number on screen is recalculated just before the insert.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMast.Click
        Try
            If cno.Text.Trim = "" Or sit.Text.Trim() = "" Or RefNo.Text = "" Or Rno.Text = "" Then
                MsgBox(" Empty Field.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            nextId()

            ' cdat.Text and today's date are placed in the SQL as quoted literals, while the other
            ' values are positional parameters. Rno_SelectedIndexChanged reads columns 1 to 5 back
            ' into cdat, cno, RefNo, tno and crem, so this value order must stay in step with it.
            st = "insert into Issue_MasterRetu values(?,'" & cdat.Text.Trim & "',?,?,?,?,'','n',?,'" & Now.Date & "','',?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text.Trim))
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text.Trim))
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("?", sit.Text)
            cmd.ExecuteNonQuery()
            MsgBox("Successfully Save.")
            ' Enabling tab1 opens item entry. Hiding saveMast keeps the same header from being
            ' inserted twice; new_inv_Click shows it again.
            tab1.Enabled = True
            saveMast.Visible = False
        Catch ex As Exception
            ' Every exception here, not just a key clash, is reported with the duplicate message
            ' followed by the exception text.
            MsgBox("Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Proposes the next Issue_Id in cno as the stored maximum plus 1. Example: a maximum of 41
    ''' gives the text "41" plus 1, which is 42. An empty table yields an empty max() text, and the
    ''' proposal becomes 1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try

            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = ss + 1
            End If

            saveMast.Visible = True


        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally

        End Try

    End Sub

    Private Sub cno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.Click

    End Sub

    ''' <summary>
    ''' Deletes a whole return: first its header row, then all its item rows. Each delete commits on
    ''' its own. Choosing No or Cancel exits, and Finally still closes the connection opened above.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ds As DataSet
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> vbYes Then
                Exit Sub
            End If

            st = "delete from  Issue_MasterRetu where Return_Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
            r = cmd.ExecuteNonQuery()
            st = "delete from  Issue_ItemRetu where Return_Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
            cmd.ExecuteNonQuery()

            ' r still holds the header delete count. So the message depends only on whether a
            ' header matched, even though item rows with that id were deleted anyway.
            If r = 0 Then
                MsgBox("Invalid Issue Return.")
            Else
                MsgBox("Successfully Delete.")
            End If
            sit.Text = ""
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""

            ds = New DataSet
            dg1.DataSource = ds
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen issue's header into display fields by column position (1, 2, 3, 10, 11) and
    ''' lists its items in dg1. An id with no header shows a message and stops before the grid is
    ''' touched.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try

            st = "select * from Issue_Master where Issue_Id=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cno.Text))
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                issDat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString
                sit.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString
                issRefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString

                flat.Text = ds.Tables("Issue_Master").Rows(0).Item(10).ToString
                floor.Text = ds.Tables("Issue_Master").Rows(0).Item(11).ToString
            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & cno.Text
            disp(st)
            ' Item entry stays disabled after picking an issue. tab1 is enabled again only by
            ' saving or modifying a header, or by double-clicking a dg2 line.
            tab1.Enabled = False

        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds dg1 to the given query. Binding an empty DataSet first clears the grid before the
    ''' fill. Column indexes assume the callers' select order: id, GRNno, Commodity, Unit, Location,
    ''' Qty, ItemRem.
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim ds As DataSet
        ds = New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "cha")
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        dg1.Columns(2).Width = 300
        co.Text = "No. of Item=" & r
        Dim u As Double = 0
        Dim uu As Double = 0

        If r <> 0 Then
            ' Adds column 5 (Qty) over all rows. Example: quantities 2.5 and 4 display as "Total
            ' Quantity=6.500".
            For i = 0 To r - 1
                u = u + ds.Tables("cha").Rows(i).Item(5)
            Next
        End If
        totq.Text = "Total Quantity=" & Format((u), "0.000")
    End Sub

    ''' <summary>
    ''' Same rebinding for dg2 with the return's lines. co2 gets the bare row count, without the
    ''' label disp uses.
    ''' </summary>
    Sub dispRetu(ByVal ss As String)
        Dim ds As DataSet
        ds = New DataSet
        dg2.DataSource = ds
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "cha")
        dg2.DataSource = ds
        dg2.DataMember = "cha"
        co2.Text = r
    End Sub

    ''' <summary>
    ''' Removes return lines whose commodity, GRN, quantity and return id equal the values now in
    ''' the entry fields, usually put there by a dg2 double-click. Every row matching all four is
    ''' deleted, so identical duplicate lines go together.
    ''' </summary>
    Private Sub dele_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele_item.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cno.Text = "" Or cnam1.Text.Trim = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbYes Then

                st = "delete from  Issue_ItemRetu where Commodity=? and GRNno=? and Qty=? and Return_Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cnam1.Text)
                cmd.Parameters.AddWithValue("?", CDbl(grnNo.Text))
                cmd.Parameters.AddWithValue("?", CDbl(qty.Text))
                cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
                cmd.ExecuteNonQuery()

                st = "select Return_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemRetu where Return_Id=" & Rno.Text
                dispRetu(st)
            End If

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the double-clicked issue line into the entry fields. The header row (index -1) is
    ''' refused, and so is the last grid row, which this code never treats as data.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try


            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' GRNno gets its own Try, so a cell that cannot be assigned leaves the previous grnNo
            ' and the rest of the copy still runs.
            Try
                grnNo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try


            cnam1.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            uni1.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            loc1.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            ' qty and issqty both start as the issued quantity. qty is reduced below when part of
            ' it is already returned.
            qty.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            issqty.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rem1.Text = dg1.Rows(e.RowIndex).Cells(6).Value

            st = "select sum(Qty) from Issue_ItemRetu where Return_Id=? and GRNno=?"
            Dim ds As New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(Rno.Text))
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            r = adp.Fill(ds, "cha")
            ' A line with no returns yet gives an empty sum. Otherwise the suggested quantity is
            ' what remains. Example: issued 10, returned 4, so qty shows 6 and alrqty shows 4.
            If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                Dim rems As Double = ds.Tables("cha").Rows(0).Item(0).ToString

                qty.Text = issqty.Text - rems
                alrqty.Text = rems
            Else
                alrqty.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try

    End Sub


    ''' <summary>
    ''' Rewrites the header of the current return, keeping its Return_Id, by deleting it and
    ''' inserting it again inside one transaction. Item rows are left untouched. Unlike the save,
    ''' nextId is not called, so Rno.Text is used as shown.
    ''' </summary>
    Private Sub modify_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modify_item.Click
        Dim tx As OleDb.OleDbTransaction = Nothing
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cno.Text.Trim = "" Or sit.Text.Trim = "" Then
                MsgBox(" Empty Field Project.")
                Exit Sub
            End If

            st = "delete from  Issue_MasterRetu where Return_Id=?"
            tx = cn.BeginTransaction()
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
            cmd.ExecuteNonQuery()

            st = "insert into Issue_MasterRetu values(?,'" & cdat.Text.Trim & "',?,?,?,?,'','n',?,'" & Now.Date & "','',?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text.Trim))
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text.Trim))
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("?", sit.Text)
            cmd.ExecuteNonQuery()
            ' tx is cleared after Commit so the Catch block cannot try to roll back a transaction
            ' that has already committed. A failure before Commit rolls back the delete, and the
            ' old header stays.
            tx.Commit()
            tx = Nothing

            MsgBox("Successful Update.")
            tab1.Enabled = True
        Catch ex As Exception
            If tx IsNot Nothing Then tx.Rollback()
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Close()
    End Sub


    ''' <summary>
    ''' Steps Rno back one entry in its list. IndexOf returns -1 for text not in the list and 0 for
    ''' the first item; both stop without change.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim io As Integer

        If Rno.Text = "" Or Rno.Items.Count = 0 Then
            Exit Sub
        End If

        io = Rno.Items.IndexOf(Rno.Text)
        If io < 1 Then
            Exit Sub
        Else
            io = io - 1
        End If
        Rno.Text = Rno.Items(io)
    End Sub

    ''' <summary>
    ''' Steps Rno forward one entry. Empty text jumps to the first item. Text not in the list gives
    ''' IndexOf -1, so +1 also lands on the first item. At the last item nothing changes.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim ind As Integer = 0

        If Rno.Items.Count = 0 Then
            Exit Sub
        End If

        If Rno.Text = "" Then
            ind = 0
        Else
            ind = Rno.Items.IndexOf(Rno.Text)
            If ind = Rno.Items.Count - 1 Then
                Exit Sub
            Else
                ind = ind + 1
            End If
        End If
        Rno.Text = Rno.Items(ind)
    End Sub

    ''' <summary>
    ''' Resets the form for a new return: clears entry fields, shows saveMast, and binds both grids
    ''' to one empty DataSet. Then it reloads the Rno list and proposes the next Return_Id through
    ''' nextId.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        saveMast.Visible = True
        Try
            co2.Text = 0
            co.Text = 0
            issqty.Text = 0
            grnNo.Text = 0
            loc1.Text = ""
            loc2.Text = ""
            alrqty.Text = 0
            RefNo.Text = ""
            tno.Text = ""
            uni1.Text = ""
            qty.Text = 0
            rem1.Text = ""
            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            ' Item entry stays disabled until a header has been saved.
            tab1.Enabled = False
            sit.Text = ""
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""
            cnam1.Text = ""
            totq.Text = ""

            st = "select  Return_Id from Issue_MasterRetu order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            Rno.Items.Clear()
            For i = 0 To r - 1
                Rno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            nextId()
            Exit Sub
        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Sets Rno.Text to the largest stored Return_Id plus 1. Example: max 17 gives 18. An empty
    ''' table yields an empty max() text, which gives 1.
    ''' </summary>
    Sub nextId()
        st = "select max(Return_Id) from Issue_MasterRetu"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        ss = ds.Tables("cha").Rows(0).Item(0).ToString
        If ss = "" Then
            Rno.Text = 1
        Else
            Rno.Text = ss + 1
        End If
    End Sub
    ''' <summary>
    ''' Stages the current return for printing. Issue_PrintRetu is emptied first, so it holds only
    ''' this return's joined header and item rows when the report form opens.
    ''' </summary>
    Private Sub printItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printItem.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from Issue_PrintRetu"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The select list is all master columns followed by six item columns. Issue_PrintRetu
            ' must have exactly that layout in that order for the insert to succeed.
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m ,Issue_ItemRetu i where m.Return_Id=? AND m.Return_Id=i.Return_Id"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rno.Text))
            cmd.ExecuteNonQuery()

            ' Type and stPrint are assigned before RepotPRINT is created and shown. stPrint holds
            ' the query over the staged rows ordered by commodity.
            Type = "issueRetu"
            st = "select * from Issue_printRetu order by Commodity"
            stPrint = st
            Dim printForm2 As New RepotPRINT
            printForm2.Show()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' ReleaseComObject releases the runtime wrapper's reference to the Excel object. Any failure
    ''' is swallowed, and GC.Collect runs in every case.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Exports dg1 to report.xls in the current working directory and opens it in Excel. Any
    ''' failure is handed to excelExportFailed together with appXL, which is still Nothing if Excel
    ''' could not be started.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim appXL As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim i, j As Integer
            Dim missing As Object = System.Reflection.Missing.Value
            Dim wbXl As Microsoft.Office.Interop.Excel.Workbook
            Dim shXL As Microsoft.Office.Interop.Excel.Worksheet
            appXL = New Microsoft.Office.Interop.Excel.Application
            wbXl = appXL.Workbooks.Add(missing)
            shXL = wbXl.Sheets("sheet1")


            For i = 0 To dg1.ColumnCount - 1
                ' Excel cells are 1-based, and row 1 holds the headers. Grid row i, column j goes
                ' to cell (i + 2, j + 1); for example grid row 0, column 2 goes to cell (2, 3).
                shXL.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' RowCount - 2 skips the grid's last row, matching the double-click handlers that also
            ' refuse it.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        ' A leading apostrophe makes Excel store the value as text. Columns whose
                        ' header contains "dat" or "code" keep their exact text instead of being
                        ' reparsed as dates or numbers.
                        shXL.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    Else
                        shXL.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                    End If

                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        shXL.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    End If
                Next
            Next
            shXL.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare file name against the current directory. The same path
            ' is then passed in quotes to excel.exe so spaces in it survive.
            shXL.SaveAs(IO.Path.GetFullPath("report.xls"))
            wbXl.Close()
            appXL.Quit()
            releaseObject(appXL)
            releaseObject(wbXl)
            releaseObject(shXL)
            appXL = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            excelExportFailed(appXL, ex)
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ob As New SetOpening()
        ob.Show()
    End Sub
    ''' <summary>
    ''' Shows an arbitrary query in dg1, but only binds the result when at least one row came back.
    ''' Otherwise dg1 is left bound to the empty DataSet set at the start.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try
            Dim ds As New DataSet
            dg1.DataSource = ds
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "chal")
            If r <> 0 Then
                dg1.DataSource = ds
                dg1.DataMember = "chal"
                dg1.Columns(2).Width = 300
                ' Freezing column 5 also freezes every column to its left, so the first six stay
                ' visible while scrolling sideways.
                dg1.Columns(5).Frozen = True
                co.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
            End If
        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        End Try
    End Sub


    Private Sub allM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allM.Click
        st = "select m.*,Commodity,Unit,Qty,ItemRem,Location from Issue_MasterRetu m, Issue_ItemRetu i where m.Return_Id=i.Return_Id order by m.Return_Id"
        showMaster(st)
    End Sub

    ''' <summary>
    ''' Makes sure a Photo folder exists under the application folder, then opens the document form
    ''' with the current issue number in bno.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If (cno.Text.Trim = "") Then
            MsgBox(" Empty Field Data.")
        ElseIf (cno.Text <> "") Then
            If Not System.IO.Directory.Exists(Application.StartupPath + "\Photo") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath + "\Photo")
            End If
            Dim f As New SetDocumentIssue
            f.bno = cno.Text
            f.Show()
        Else
            MsgBox("Issue ID Not Given.")
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt from stored IssuedBy values on every click, so it includes values saved
    ''' earlier in the session.
    ''' </summary>
    Private Sub iBy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles iBy.Click
        st = "select distinct IssuedBy from Issue_MasterRetu order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        iBy.Items.Clear()
        For i = 0 To r - 1
            iBy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next

    End Sub

    Private Sub iBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iBy.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Vehicle suggestions are likewise rebuilt from stored returns on every click.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from Issue_MasterRetu order by 1"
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

    Private Sub loc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles loc1.Click

    End Sub

    Private Sub loc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc1.SelectedIndexChanged

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ob As New RepotPRINT
        ob.Show()

    End Sub

    ''' <summary>
    ''' Runs whatever SQL text the shared st holds at call time. It copies columns 1, 2, 4 and 12 of
    ''' the first row into the entry fields; an empty result throws and shows the no-item message.
    ''' </summary>
    Private Sub purNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            cnam1.Text = dsDepo.Tables("cha").Rows(0).Item(1).ToString()
            uni1.Text = dsDepo.Tables("cha").Rows(0).Item(2).ToString()
            qty.Text = dsDepo.Tables("cha").Rows(0).Item(4).ToString()
            loc1.Text = dsDepo.Tables("cha").Rows(0).Item(12).ToString()
        Catch ex As Exception
            MsgBox("No Item Present.")
        End Try
    End Sub

    Private Sub RefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try
            st = "select distinct RefNo from Issue_MasterRetu order by 1"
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

    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

    ''' <summary>
    ''' Loads a saved return line into the entry fields, so dele_item_Click can match and delete it.
    ''' Column 4 goes to loc2, the return location, rather than loc1, and item entry is enabled.
    ''' </summary>
    Private Sub dg2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick
        Try

            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            Try
                grnNo.Text = dg2.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try

            cnam1.Text = dg2.Rows(e.RowIndex).Cells(2).Value
            uni1.Text = dg2.Rows(e.RowIndex).Cells(3).Value
            loc2.Text = dg2.Rows(e.RowIndex).Cells(4).Value
            qty.Text = dg2.Rows(e.RowIndex).Cells(5).Value
            rem1.Text = dg2.Rows(e.RowIndex).Cells(6).Value
            tab1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the cno list with only those issues that already have a return, after showing how
    ''' many there are.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        st = "select distinct Issue_Id from Issue_MasterRetu order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        MsgBox("No.of Return Issue=" & r)
        cno.Items.Clear()
        For i = 0 To r - 1
            cno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Lists returns with a given RefNo. Doubling each quote keeps the value inside the SQL
    ''' literal; for example A'1 becomes 'A''1'.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If RefNo.Text.Trim = "" Then
            MsgBox(" Empty RefNo Data.")
            Exit Sub
        Else
            st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where m.Return_Id=i.Return_Id and RefNo='" & RefNo.Text.Replace("'", "''") & "' order by m.Return_Id"

            showMaster(st)

        End If

    End Sub

    ''' <summary>
    ''' Loads the chosen return's header into the fields, by the same column positions the header
    ''' inserts use, and lists its item lines in dg2. The code reads Rows(0) directly, so it expects
    ''' the selected id to exist.
    ''' </summary>
    Private Sub Rno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rno.SelectedIndexChanged
        st = "select * from Issue_MasterRetu where Return_Id=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(Rno.Text))
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cdat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
        cno.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
        RefNo.Text = ds1.Tables("cha").Rows(0).Item(3).ToString

        tno.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        crem.Text = ds1.Tables("cha").Rows(0).Item(5).ToString


        st = "select Return_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemRetu where Return_Id=" & Rno.Text
        dispRetu(st)
    End Sub
End Class
