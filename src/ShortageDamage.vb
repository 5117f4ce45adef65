Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Records damage or shortage write-offs against stock, tracked per commodity, GRN number and
''' location. A master row in Issue_MasterDamage carries the header, and item rows in
''' Issue_ItemDamage carry the quantities. Choosing a commodity rebuilds the scratch table
''' Issue_ItemTempDamage with the current balance of every GRN/location pair, and shows it in dg2
''' with a Select check box and an editable quantity column. Saving writes the checked rows and then
''' recomputes the balances. Handlers share the connection cn and the fields st, adp, ds, r and i,
''' so each handler overwrites the SQL text and row count left by the previous one. A master must be
''' saved (enabling tab1) before items are entered against its Damage_Id.
''' </summary>
Public Class ShortageDamage
    Dim pid As Integer
    Dim qt As Integer
    Dim ur As Integer
    ''' <summary>
    ''' Row count from the most recent adapter Fill; several handlers read it right after filling,
    ''' so it is only meaningful until the next query.
    ''' </summary>
    Dim r As Integer
    Dim pp3 As Integer
    Dim i As Integer
    ''' <summary>
    ''' st holds the SQL text of whichever handler ran last; ss holds the text of the highest
    ''' Damage_Id while the next number is being proposed.
    ''' </summary>
    Dim par, m_t, rema, st, ss As String
    Dim qtyModify As String
    ''' <summary>
    ''' lds holds the full master list loaded when the number box is clicked.
    ''' </summary>
    Dim dd1, lds As DataSet
    ''' <summary>
    ''' Fills the commodity list from distinct purchased commodities and proposes the next
    ''' Damage_Id. The adapters open and close cn themselves when it is closed, which is why no
    ''' explicit Open appears here.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select  distinct Commodity from PurchaseItem"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsc As New DataSet
            Dim rc As Integer = adp.Fill(dsc, "cha")
            cnam1.Items.Clear()
            For i = 0 To rc - 1
                cnam1.Items.Add(dsc.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select max(Damage_Id) from Issue_MasterDamage"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString
            ' MAX over an empty table returns DBNull, whose text is empty, so numbering starts at
            ' 1; otherwise the highest id plus one, e.g. 41 gives 42.
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = CDbl(ss) + 1
            End If
            cnam1.Focus()
        Catch ex As Exception
            MsgBox(" Initial Entry." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the stock for the chosen commodity, for each GRN/location pair that has purchases
    ''' or incoming site transfers. Each pair with a positive balance goes into the scratch table,
    ''' which is then bound to dg2 for selection. It is also called after a save so the new damage
    ''' quantities reduce the displayed balances.
    ''' </summary>
    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged
        st = "select * from CommoLocation where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@commodity", cnam1.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        Dim dc As DataSet
        Dim rc As Integer
        ' The unit comes from column 4 of the first CommoLocation row; a commodity with no
        ' location row stops here before any stock work.
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            MsgBox("Invalid Commodity.")
            Exit Sub
        End If
        Try
            If cno.Text = "" Or cnam1.Text.Trim = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            Try
                ' A reselection would otherwise stack a second check box column on top of the
                ' first; errors from columns that are not present are ignored.
                dg2.Columns.Remove("checkBoxColumn")
                dg2.Columns.Remove("tb")
            Catch ex As Exception

            End Try

            ds1 = New DataSet
            dg2.DataSource = ds1
            '********** fill stock item available in locationwise  *******************************
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The scratch table is emptied on every selection, so it only ever reflects the
            ' commodity just chosen.
            st = "delete from  Issue_ItemTempDamage"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  GRNno,Location,sum(Qty) from PurchaseItem where Commodity=? group by GRNno,Location order by 1"
            ' UNION gives distinct GRNno/location pairs from purchases and from transfers into a
            ' site, so a GRN received only by transfer still gets a balance.
            st = "select  GRNno,Location from PurchaseItem where Commodity=? union select  GRNno,ToLocation from SiteToSiteItem where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@commodity", cnam1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@commodity2", cnam1.Text)
            dc = New DataSet
            rc = adp.Fill(dc, "cha")
            If rc = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            For i = 0 To rc - 1
                Dim cite As String = cnam1.Text
                Dim ggr As String = dc.Tables("cha").Rows(i).Item(0).ToString
                Dim sit As String = dc.Tables("cha").Rows(i).Item(1).ToString
                Dim q1, q2, q3, q4, q5, q6, q7 As Double
                Dim dr1, dr2, dr3, dr4, dr5, dr6, dr7 As DataSet
                Dim r1, r2, r3, r4, r5, r6, r7 As Integer
                ' The GRN number is placed directly into the SQL text while commodity and location
                ' go through positional ? parameters. Each of the seven sums below falls back to 0
                ' when SUM returns no value.
                st = "select Sum(Qty) from PurchaseItem  where Commodity=? and Location=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr3 = New DataSet
                r3 = adp.Fill(dr3, "cha")
                q3 = 0
                If dr3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q3 = dr3.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr2 = New DataSet
                r2 = adp.Fill(dr2, "cha")
                q2 = 0
                If dr2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q2 = dr2.Tables("cha").Rows(0).Item(0).ToString
                End If
                st = "select Sum(Qty) from Issue_Item  where Commodity=? and Location=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr5 = New DataSet
                r5 = adp.Fill(dr5, "cha")
                q5 = 0
                If dr5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q5 = dr5.Tables("cha").Rows(0).Item(0).ToString
                End If
                st = "select Sum(Qty) from Issue_ItemRetu  where Commodity=? and Location=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr6 = New DataSet
                r6 = adp.Fill(dr6, "cha")
                q6 = 0
                If dr6.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q6 = dr6.Tables("cha").Rows(0).Item(0).ToString
                End If
                st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and ToLocation=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr1 = New DataSet
                r1 = adp.Fill(dr1, "cha")
                q1 = 0
                If dr1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q1 = dr1.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' Outgoing transfers are matched on FromLocation through the join of items to
                ' SiteToSiteMaster on ID.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromLocation=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr4 = New DataSet
                r4 = adp.Fill(dr4, "cha")
                q4 = 0
                If dr4.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q4 = dr4.Tables("cha").Rows(0).Item(0).ToString
                End If
                st = "select Sum(Qty) from Issue_ItemDamage  where Commodity=? and Location=? and GRNno=" & ggr
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@commodity", cite)
                adp.SelectCommand.Parameters.AddWithValue("@location", sit)
                dr7 = New DataSet
                r7 = adp.Fill(dr7, "cha")
                q7 = 0
                If dr7.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    q7 = dr7.Tables("cha").Rows(0).Item(0).ToString
                End If
                Dim p_q As Double
                ' Stock = purchase + issue return + transfer in − purchase return − issue −
                ' transfer out − damage. For example, 100 + 5 + 20 − 10 − 40 − 15 − 3 = 57. The
                ' value is rounded to two decimals through Format before being stored back into a
                ' Double.
                p_q = Format(q3 + q6 + q1 - q2 - q5 - q4 - q7, "0.00")
                ' Keeps a text summary of the last pair processed; it is shown if no pair ends up
                ' with positive stock.
                stPrint = cite & " => Purchase Qty=" & q3 & ", Issue Qty=" & q5 & ", Damage Qty=" & q7 & ", Stock Qty=" & p_q
                Try
                    If p_q > 0 Then
                        ' Column order of the scratch table follows this VALUES list: GRN,
                        ' commodity, unit, location, the seven quantities, stock, a zero entry
                        ' quantity and an empty remark. The grid indexes used in the save handler
                        ' depend on it. Insert failures for a pair are swallowed so the loop
                        ' continues.
                        st = "insert into Issue_ItemTempDamage values(" & ggr & ",?,?,?," & q3 & "," & q6 & "," & q1 & "," & q5 & "," & q2 & "," & q4 & "," & q7 & "," & p_q & ",0,'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@commodity", cite)
                        cmd.Parameters.AddWithValue("@unit", uni1.Text)
                        cmd.Parameters.AddWithValue("@location", sit)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception

                End Try

            Next
            st = "select * from Issue_ItemTempDamage  order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            dc = New DataSet
            rc = adp.Fill(dc, "cha")
            If rc = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If

            dg2.DataSource = dc
            dg2.DataMember = "cha"
            co2.Text = "No.of Record Found:" & rc
            '***** Insert CheckBox column in DataGridView *********

            Dim chk As New DataGridViewCheckBoxColumn()
            chk.HeaderText = "Select"
            chk.Width = 60
            chk.Name = "checkBoxColumn"
            ' Inserting at position 0 shifts every data column right by one. That makes 1 = GRN, 2
            ' = commodity, 3 = unit, 4 = location, 12 = stock, 13 = quantity to write off and 14 =
            ' remark.
            dg2.Columns.Insert(0, chk)
            '***************************************************
            dg2.Columns(12).DefaultCellStyle.BackColor = Color.Yellow
            dg2.Columns(13).DefaultCellStyle.BackColor = Color.LightGreen
            dg2.Columns(2).Width = 200
            dg2.Columns(14).Width = 100
            dg2.Columns(4).Frozen = True

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub txtrem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rem1.KeyDown
        If e.KeyCode = Keys.Enter Then

            btnsaveItem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes one Issue_ItemDamage row for each checked dg2 row under the current Damage_Id. It
    ''' then shows the saved items and reruns the commodity selection so the balances include them.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsaveItem.Click

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim pv As Integer = CInt(cno.Text)
            Dim cou As Integer = 0
            For Each row As DataGridViewRow In Me.dg2.Rows
                Dim isSelected As Boolean
                Try
                    ' A null check box value converts to False, so unchecked and untouched rows
                    ' are skipped alike.
                    isSelected = Convert.ToBoolean(row.Cells("checkBoxColumn").Value)
                    If isSelected <> True Then Continue For
                    Dim n1 As String = IIf(row.Cells(1).Value.ToString = "", 0, row.Cells(1).Value.ToString)
                    Dim n2 As String = IIf(row.Cells(2).Value.ToString = "", "", row.Cells(2).Value.ToString)
                    Dim scom As String = IIf(row.Cells(3).Value.ToString = "", "", row.Cells(3).Value.ToString)
                    Dim sloc As String = IIf(row.Cells(4).Value.ToString = "", "", row.Cells(4).Value.ToString)
                    Dim n7 As Double = IIf(row.Cells(12).Value.ToString = "", 0, row.Cells(12).Value.ToString)
                    Dim n8 As Double = IIf(row.Cells(13).Value.ToString = "", 0, row.Cells(13).Value.ToString)
                    Dim n9 As String = IIf(row.Cells(14).Value.ToString = "", "", row.Cells(14).Value.ToString)
                    ' The entered quantity must be above zero and no more than the balance. For
                    ' example, with a balance of 57, entering 60 or 0 is rejected and the row is
                    ' skipped.
                    If n8 <= 0 Or n8 > n7 Then
                        MsgBox(n2 & " quantity Higher than Balance or Zero")
                        Continue For
                    End If
                    ' OleDb binds ? parameters by position, so the order of AddWithValue calls
                    ' below must match the table's columns. The quantity and GRN are placed
                    ' directly into the text.
                    st = "insert into Issue_ItemDamage values(?,?,?," & n8 & ",?,?," & n1 & ")"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
                    cmd.Parameters.AddWithValue("@commodity", n2)
                    cmd.Parameters.AddWithValue("@unit", scom)
                    cmd.Parameters.AddWithValue("@itemrem", n9)
                    cmd.Parameters.AddWithValue("@location", sloc)
                    Dim r As Integer = cmd.ExecuteNonQuery
                    If r <> 0 Then pv = pv + 1
                    ' Counts rows whose insert did not throw; rows failing inside the Try are
                    ' silently left out of the count.
                    cou = cou + 1
                Catch ex As Exception
                End Try

            Next

            MsgBox("No.of Rows Saved=" & cou)

            st = "select Damage_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemDamage where Damage_Id=" & CInt(cno.Text)
            disp(st)
            cnam1_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub btnsave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnsaveItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            cnam1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, keypad digits, Backspace, Enter and the two period keys; anything
    ''' else clears the box and suppresses the key.
    ''' </summary>
    Private Sub txtq1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qty.KeyDown
        If (Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) And Not (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) And Not e.KeyCode = Keys.Back And Not e.KeyCode = Keys.Enter And Not e.KeyCode = Keys.OemPeriod And Not e.KeyCode = Keys.Decimal) Then
            MsgBox("Enter A Number")
            qty.Text = ""
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Enter Then rem1.Focus()

    End Sub

    ''' <summary>
    ''' Saves a new master row. The proposed id is recalculated first, so another save since the
    ''' form loaded does not reuse the same number. Success unlocks the item tab and hides the save
    ''' button so the master is not inserted twice.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMast.Click

        Try
            If cno.Text.Trim = "" Or sit.Text.Trim = "" Or RefNo.Text = "" Then
                MsgBox(" Empty Field.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            nextID()
            ' Twelve positional values: id, date, site, reference, tno, remark, two fixed
            ' literals, user tag, entry date and two empty strings.
            st = "insert into Issue_MasterDamage values(?,?,?,?,?,?,'','n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text.Trim))
            cmd.Parameters.AddWithValue("@dat", cdat.Text.Trim)
            cmd.Parameters.AddWithValue("@site", sit.Text.Trim)
            cmd.Parameters.AddWithValue("@refno", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("@tno", tno.Text.Trim)
            cmd.Parameters.AddWithValue("@remark", crem.Text)
            ' The user is stored as id followed by name in square brackets.
            cmd.Parameters.AddWithValue("@user", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("@entrydate", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            MsgBox("Successful.")
            tab1.Enabled = True
            saveMast.Visible = False

        Catch ex As Exception
            MsgBox("Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Puts the highest Damage_Id plus one into the number box, or 1 when the table is empty.
    ''' </summary>
    Sub nextID()
        st = "select max(Damage_Id) from Issue_MasterDamage"
        adp = New OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "Issue_Master")
        ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString

        If ss = "" Then
            cno.Text = 1
        Else
            cno.Text = CDbl(ss) + 1
        End If
    End Sub

    ''' <summary>
    ''' Proposes the next number the same way as nextID and shows the master save button again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            st = "select max(Damage_Id) from Issue_MasterDamage"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString

            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = CDbl(ss) + 1
            End If

            saveMast.Visible = True

        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the number list on each click so ids added since the last load can be chosen.
    ''' </summary>
    Private Sub cno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.Click
        lds = New DataSet
        st = "select * from issue_MasterDamage order by Damage_Id"
        adp = New OleDbDataAdapter(st, cn)
        adp.Fill(lds, "Issue_Master")
        cno.Items.Clear()
        For i = 0 To lds.Tables("issue_Master").Rows.Count - 1
            cno.Items.Add(lds.Tables("issue_Master").Rows(i).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Deletes the master row and all its item rows for the current number after the user confirms;
    ''' No is the default button. Then resets the header fields and clears dg1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            st = "delete from  issue_masterDamage where Damage_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
            cmd.ExecuteNonQuery()
            st = "delete from  issue_ItemDamage where Damage_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
            cmd.ExecuteNonQuery()
            MsgBox("Successful Delete.")

            sit.Text = "Damage"
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""

            Dim ds As New DataSet
            dg1.DataSource = ds
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Loads the chosen master into the header fields by column position 1 to 5, then lists its
    ''' items and enables the item tab.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try
            st = "select * from Issue_MasterDamage where Damage_Id=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@id", CInt(cno.Text))
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                cdat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString
                sit.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString
                RefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString
                tno.Text = ds.Tables("Issue_Master").Rows(0).Item(4).ToString
                crem.Text = ds.Tables("Issue_Master").Rows(0).Item(5).ToString
            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If

            st = "select Damage_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemDamage where Damage_Id=" & CInt(cno.Text)
            disp(st)
            tab1.Enabled = True
        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Clears dg1 by binding an empty DataSet, then runs the given query and binds the result. It
    ''' sums column 5, which must be Qty in every caller's select list. For example, quantities 2.5
    ''' and 4 show as Total Quantity=6.500.
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "Purchase_item")
        dg1.DataSource = ds
        dg1.DataMember = "Purchase_Item"
        icount.Text = "No. of Item=" & r
        '***********total Qty and tqty*************
        Dim q, tq As Double
        tq = 0
        q = 0
        If r <> 0 Then
            For i = 0 To r - 1
                tq = tq + ds.Tables("Purchase_item").Rows(i).Item(5).ToString
            Next
        End If
        totq.Text = "Total Quantity=" & Format(tq, "0.000")
    End Sub

    ''' <summary>
    ''' Removes item rows matching commodity, location, GRN and Damage_Id. These fields are filled
    ''' by double-clicking an item in dg1, which must therefore happen first.
    ''' </summary>
    Private Sub dele_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele_item.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cno.Text = "" Or cnam1.Text.Trim = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            st = "delete from  issue_ItemDamage where Commodity=? and Location=? and GRNno=? and Damage_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@commodity", cnam1.Text)
            cmd.Parameters.AddWithValue("@location", loc1.Text)
            cmd.Parameters.AddWithValue("@grnno", CDbl(grnNo.Text))
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
            cmd.ExecuteNonQuery()
            st = "select Damage_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemDamage where Damage_Id=" & CInt(cno.Text)
            disp(st)

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' The last grid row is the empty new-row placeholder, so it and header clicks are
            ' rejected.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            Try
                ' The GRN cell may hold DBNull, which cannot be assigned as text, so that failure
                ' is ignored and the other fields still load.
                grnNo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try
            cnam1.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            uni1.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            loc1.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            qty.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rem1.Text = dg1.Rows(e.RowIndex).Cells(6).Value

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the master row by deleting it and inserting it again with the current header values
    ''' inside one transaction. A failure rolls both back, and item rows are not touched.
    ''' </summary>
    Private Sub modify_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modify_item.Click
        Dim tx As OleDb.OleDbTransaction = Nothing
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cno.Text.Trim = "" Or sit.Text.Trim = "" Then
                MsgBox(" Empty Field Project.")
                Exit Sub
            End If
            st = "delete from  issue_masterDamage where Damage_Id=?"
            tx = cn.BeginTransaction()
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
            cmd.ExecuteNonQuery()

            st = "insert into Issue_MasterDamage values(?,?,?,?,?,?,'','n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text.Trim))
            cmd.Parameters.AddWithValue("@dat", cdat.Text.Trim)
            cmd.Parameters.AddWithValue("@site", sit.Text.Trim)
            cmd.Parameters.AddWithValue("@refno", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("@tno", tno.Text.Trim)
            cmd.Parameters.AddWithValue("@remark", crem.Text)
            cmd.Parameters.AddWithValue("@user", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("@entrydate", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            tx.Commit()
            ' Clearing tx after Commit keeps the Catch block from calling Rollback on an already
            ' committed transaction.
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
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps to the previous number in the list. It stops when the box is blank, not an integer,
    ''' the first entry, or not found, since IndexOf gives -1 and -1 &lt; 1.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim pn As Integer
        Dim pr As Integer
        Dim ss As String = cno.Text
        If ss = "" Or cno.Items.Count = 0 Then
            Exit Sub
        Else
            If Not Integer.TryParse(ss, pn) Then Exit Sub
            pr = cno.Items.IndexOf(pn)
            If pr < 1 Then
                Exit Sub
            End If
            pr = pr - 1
            cno.Text = cno.Items(pr)

        End If
    End Sub

    ''' <summary>
    ''' Steps to the next number. A blank box jumps to the first entry, and so does a number not in
    ''' the list, because -1 + 1 = 0. It stops at the last entry.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim pn As String
        Dim pr As Integer = 0
        pn = cno.Text
        If cno.Items.Count = 0 Then
            Exit Sub
        Else
            If pn = "" Then
                pr = 0
            Else
                Dim q As Integer
                If Not Integer.TryParse(pn, q) Then Exit Sub
                pr = cno.Items.IndexOf(q)
                If pr = cno.Items.Count - 1 Then
                    Exit Sub
                End If
                pr = pr + 1
            End If
            cno.Text = cno.Items(pr)
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. It reloads the number list, proposes the next id and
    ''' disables the item tab until the new master is saved.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        saveMast.Visible = True
        '*****************************************************************
        Try
            dg2.Columns.Remove("checkBoxColumn")
            dg2.Columns.Remove("tb")
        Catch ex As Exception

        End Try
        '*****************************************************************
        Try
            co2.Text = 0
            grnNo.Text = 0
            loc1.Text = ""
            RefNo.Text = "NA"
            tno.Text = ""
            uni1.Text = ""
            qty.Text = 0
            ' grnNo is set to 0 above and then cleared here, so it ends up empty.
            grnNo.Text = ""
            rem1.Text = ""
            st = "select  Damage_Id from Issue_MasterDamage order by Damage_Id"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0))
            Next
            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            nextID()
            tab1.Enabled = False
            sit.Text = "Damage"
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""
            cnam1.Text = ""
            totq.Text = ""

        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Refills Issue_PrintDamage with the master columns joined to every item of the current
    ''' number. It then sets the shared Type and stPrint values before opening the report form.
    ''' </summary>
    Private Sub printItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printItem.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from Issue_PrintDamage"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m ,Issue_itemDamage i where m.Damage_Id=? AND m.Damage_Id=i.Damage_Id"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@id", CInt(cno.Text))
            cmd.ExecuteNonQuery()
            Type = "issueDamage"
            st = "select * from Issue_printDamage order by Commodity"
            stPrint = st
            Dim frm As New RepotPRINT
            frm.Show()

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
    ''' <summary>
    ''' Releases an Excel COM object and forces a garbage collection so the Excel process can exit;
    ''' release errors are ignored.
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
    ''' Copies dg1 into a new workbook, with header text in row 1 and data from row 2. It saves
    ''' report.xls under the current directory and opens it in Excel. Any failure is handed to
    ''' excelExportFailed with the application object.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        'Excel export

        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim i, j As Integer
            Dim misValue As Object = System.Reflection.Missing.Value

            'Application is an Excel instance

            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass

            'workbooks object contain xlApp objects

            Dim xlWB As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add(misValue)

            ' The sheet is looked up by the name sheet1 in the new workbook.
            Dim xlWS As Microsoft.Office.Interop.Excel.Worksheet = xlWB.Sheets("sheet1")

            'xlWS is your current sheet

            'step 1: fill in the headers:

            For i = 0 To dg1.ColumnCount - 1

                xlWS.Cells(1, i + 1) = dg1.Columns(i).HeaderText

            Next

            'step 2: fill in the values:

            For i = 0 To dg1.RowCount - 2

                For j = 0 To dg1.ColumnCount - 1

                    ' Columns whose header contains "dat" or "code" get a leading apostrophe so
                    ' Excel keeps the text as typed instead of converting it.
                    If (dg1.Columns(j).HeaderText.ToLower().Contains("dat")) Then

                        xlWS.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString

                    Else

                        xlWS.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString

                    End If

                    If (dg1.Columns(j).HeaderText.ToLower().Contains("code")) Then

                        xlWS.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString

                    End If


                Next

            Next

            'step 3: stylize your excel sheet:

            xlWS.Cells.EntireColumn.AutoFit()

            'step 4: save it

            xlWS.SaveAs(IO.Path.GetFullPath("report.xls"))

            ' Workbook and application are closed before their COM references are released;
            ' releasing first would leave Excel running.
            xlWB.Close()

            xlApp.Quit()

            releaseObject(xlApp)

            releaseObject(xlWB)

            releaseObject(xlWS)
            xlApp = Nothing

            MsgBox("You can find the file report.xls")

            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            excelExportFailed(xlApp, ex)
        End Try
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frm As New SetOpening
        frm.Show()
    End Sub

    ''' <summary>
    ''' Clears dg1, then binds the rows returned by the given query, or reports that nothing was
    ''' found.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try

            Dim ds As New DataSet

            dg1.DataSource = ds

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "chal")
            If r <> 0 Then
                dg1.DataSource = ds
                dg1.DataMember = "chal"
                icount.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
            End If

        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        End Try

    End Sub
    Private Sub allM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allM.Click
        ' Lists every master row joined to each of its items, ordered by Damage_Id.
        st = "select m.*,Commodity,Unit,Qty,ItemRem,Location from Issue_MasterDamage m, Issue_ItemDamage i where m.Damage_Id=i.Damage_Id order by m.Damage_Id"
        showMaster(st)

    End Sub

    ''' <summary>
    ''' Opens the document form for the current number, creating the Photo folder under the startup
    ''' path first if it does not exist.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If cno.Text.Trim = "" Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        ElseIf cno.Text <> "" Then
            Dim frm As SetDocumentIssue
            If Not System.IO.Directory.Exists(Application.StartupPath & "\Photo") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\Photo")
            End If
            frm = New SetDocumentIssue
            frm.bno = cno.Text
            frm.Show()
        Else
            MsgBox("Issue ID Not Given.")
            Exit Sub
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frm As New RepotPRINT
        frm.Show()
    End Sub

    ''' <summary>
    ''' Refreshes the reference dropdown with distinct reference numbers already used on damage
    ''' masters.
    ''' </summary>
    Private Sub RefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try
            st = "select distinct RefNo from Issue_MasterDamage order by 1"
            adp = New OleDbDataAdapter(st, cn)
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

    Private Sub loc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc1.SelectedIndexChanged

    End Sub


    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

    Private Sub dg2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick

    End Sub
End Class
