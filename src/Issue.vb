' Runs a Windows Forms screen that records stock issues: it creates, edits, deletes and browses
' Issue_Master headers and adds or removes their Issue_Item lines. Choosing a commodity works out
' a balance for each GRN and location from the purchase, return, transfer, issue and damage
' tables. Those balances go into the Issue_ItemTemp scratch table and are shown in dg2 with a
' checkbox and an editable quantity column. Saving writes each checked line to Issue_Item and then
' recomputes the balances. Issue lists and item lists reach dg1 through disp and showMaster, and a
' new issue id is computed as max(Issue_Id)+1. The handlers share the fields st, r and i and the
' adapter and command objects, and most of them close cn in a Finally block.
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Public Class Issue
    ''' <summary>
    ''' r takes the row count from each Fill or ExecuteNonQuery, and i is the loop counter that most
    ''' of the list-filling loops in this class share, so a handler must not rely on either value
    ''' after calling another handler.
    ''' </summary>
    Dim pid, qt, ur, r, pp3, i As Integer
    ''' <summary>
    ''' st holds the SQL text of the most recent query or command, and ss holds the max-id string
    ''' that is read before the next id is set.
    ''' </summary>
    Dim par, m_t, rema, st, ss, qtyModify As String
    ''' <summary>
    ''' lds holds the issue header rows that cno_Click loads; disp and showMaster declare their own
    ''' local dd1 instead of using this field.
    ''' </summary>
    Dim dd1, lds As DataSet

    ''' <summary>
    ''' Fills the issue-id, reference and commodity lists, then proposes the next issue id. Fill
    ''' opens and closes the connection by itself when it is closed, so this handler only needs to
    ''' close it in Finally.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            st = "select  Issue_Id from Issue_Master order by Issue_Id"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0))
            Next

            st = "select distinct RefNo from Issue_Master order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            RefNo.Items.Clear()
            For i = 0 To r - 1
                RefNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select  distinct Commodity from PurchaseItem  order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dd As New DataSet
            Dim rc As Integer
            rc = adp.Fill(dd, "cha")
            cnam1.Items.Clear()
            For i = 0 To rc - 1
                cnam1.Items.Add(dd.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' The next id is max(Issue_Id)+1. For example, a max of 41 comes back as the string
            ' "41", and "41" + 1 evaluates numerically to 42.
            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString()
            ' On an empty table max returns DBNull, whose ToString is "", so numbering starts at
            ' 1.
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = ss + 1
            End If
            cnam1.Focus()
        Catch ex As Exception
            MsgBox(" Initial Entry." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub cnam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.Click

    End Sub

    ''' <summary>
    ''' Rebuilds the stock-balance grid dg2 for the chosen commodity. It first takes the unit from
    ''' the commodity's first purchase row, then recreates Issue_ItemTemp with one row for each GRN
    ''' and location pair that has a positive balance.
    ''' </summary>
    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged
        st = "select * from PurchaseItem where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' Column index 2 of PurchaseItem is shown as the unit. If the commodity has no purchase
        ' rows, the handler stops before it touches the scratch table or the grid.
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
        Else
            MsgBox("Invalid Commodity.")
            Exit Sub

        End If

        Try
            If cno.Text = "" Or cnam1.Text.Trim() = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            ' The checkbox column that an earlier run added must be removed before rebinding;
            ' otherwise a second one would be inserted. The empty Catch covers the first run, when
            ' neither column exists yet.
            Try
                dg2.Columns.Remove("checkBoxColumn")
                dg2.Columns.Remove("tb")
            Catch ex As Exception

            End Try

            ds1 = New DataSet
            dg2.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The scratch table is emptied so that only the current commodity's balances are
            ' listed. It is shared by every call, so nothing in it survives a new selection.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  GRNno,Location,sum(Qty) from PurchaseItem where Commodity=? group by GRNno,Location order by 1"
            ' UNION removes duplicate pairs, so each GRN and location pair is counted once even
            ' when it appears in purchases, incoming transfers and issue returns together. This
            ' second assignment replaces the query set on the line above.
            st = "select  GRNno,Location from PurchaseItem where Commodity=? union select  GRNno,ToLocation from SiteToSiteItem where Commodity=?  union select  GRNno,Location from Issue_ItemRetu where Commodity=?"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            Dim ddd As New DataSet
            Dim stGrn As String
            Dim rCount As Integer
            rCount = adp.Fill(ddd, "cha")
            If rCount = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim iStock, iq3, iq4, iq5, iq6, iq7, iq8, [iN] As Double
            Dim c1, loc As String
            Dim d1, d2, d3, d4, ds5, d7, ds8 As DataSet
            Dim f1, f2, f3, f4, f5, f6, f7 As Integer
            ' Each pair gets seven separate SUM queries. GRNno is concatenated into the SQL as a
            ' bare number, while the commodity and location go in as positional parameters.
            For i = 0 To rCount - 1
                c1 = cnam1.Text
                stGrn = ddd.Tables("cha").Rows(i).Item(0).ToString
                loc = ddd.Tables("cha").Rows(i).Item(1).ToString

                st = "select Sum(Qty) from PurchaseItem  where Commodity=? and Location=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                d1 = New DataSet
                f1 = adp.Fill(d1, "cha")

                ' SUM over no rows returns DBNull, which converts to "", so each quantity stays 0
                ' unless rows exist.
                iq3 = 0
                If d1.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq3 = d1.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                d2 = New DataSet
                f2 = adp.Fill(d2, "cha")

                iq4 = 0
                If d2.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq4 = d2.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from Issue_Item  where Commodity=? and Location=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                d3 = New DataSet
                f3 = adp.Fill(d3, "cha")

                iq5 = 0
                If d3.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq5 = d3.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from Issue_ItemRetu  where Commodity=? and Location=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                d4 = New DataSet
                f4 = adp.Fill(d4, "cha")

                iq6 = 0
                If d4.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq6 = d4.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and ToLocation=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                ds5 = New DataSet
                f5 = adp.Fill(ds5, "cha")

                [iN] = 0
                If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then [iN] = ds5.Tables("cha").Rows(0).Item(0).ToString

                ' Only this transfer-out query joins SiteToSiteMaster, because FromLocation is
                ' read through that join.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromLocation=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                d7 = New DataSet
                f6 = adp.Fill(d7, "cha")
                iq8 = 0
                If d7.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq8 = d7.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from Issue_ItemDamage  where Commodity=? and Location=? and GRNno=" & stGrn
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c1)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                ds8 = New DataSet
                f7 = adp.Fill(ds8, "cha")

                iq7 = 0
                If ds8.Tables("cha").Rows(0).Item(0).ToString <> "" Then iq7 = ds8.Tables("cha").Rows(0).Item(0).ToString

                ' Format followed by assignment back to a Double rounds each value to three
                ' decimals before the balance is taken.
                iq3 = Format(iq3, "0.000")
                iq6 = Format(iq6, "0.000")
                iq5 = Format(iq5, "0.000")
                ' balance = purchased + issue returns + transfers in - purchase returns - issued -
                ' transfers out - damaged. For example, 100 + 5 + 10 - 3 - 40 - 20 - 2 = 50.
                iStock = Format(iq3 + iq6 + [iN] - iq4 - iq5 - iq8 - iq7, "0.000")
                ' stPrint is overwritten on every pass, so it ends up describing only the last
                ' pair processed. It is shown only when no pair had positive stock.
                stPrint = c1 & " => " & Environment.NewLine & "Purchase Qty=" & iq3 & "," & Environment.NewLine _
                      & "Issue Qty=" & iq5 & "," & Environment.NewLine & "Damage Qty=" & iq7 & "," & Environment.NewLine _
                      & "Stock Qty=" & iStock
                Try
                    If iStock > 0 Then
                        ' Column order in the scratch table is GRNno, Commodity, Unit, Location,
                        ' purchased, issue returns, transfers in, issued, purchase returns,
                        ' transfers out, damaged, balance, issue quantity (starts at 0) and remark
                        ' (starts empty). btnsave_Click reads cells by these positions.
                        st = "insert into Issue_ItemTemp values(" & stGrn & ",?,?,?," _
                        & iq3 & "," & iq6 & "," & [iN] & "," _
                        & iq5 & "," & iq4 & "," & iq8 & "," & iq7 & "," & iStock & ",0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", c1)
                        cmd.Parameters.AddWithValue("?", uni1.Text)
                        cmd.Parameters.AddWithValue("?", loc)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception

                End Try

            Next
            st = "select * from Issue_ItemTemp  order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ddd = New DataSet
            ' An empty result means no pair had a positive balance, so the summary of the last
            ' pair is shown instead of a grid.
            rCount = adp.Fill(ddd, "cha")
            If rCount = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If
            dg2.DataSource = ddd
            dg2.DataMember = "cha"
            co2.Text = "No.of Record Found:" & rCount

            ' Inserting the checkbox at index 0 moves every data column one place right. After
            ' that, column 12 is the balance, 13 is the quantity to issue and 14 is the remark.
            Dim checkBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
            checkBoxColumn.HeaderText = "Select"
            checkBoxColumn.Width = 60
            checkBoxColumn.Name = "checkBoxColumn"
            dg2.Columns.Insert(0, checkBoxColumn)
            ' Yellow marks the available balance and green marks the quantity the user types in.
            ' Column 4 (Location) is frozen, so the columns before it stay visible while
            ' scrolling.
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
        If e.KeyCode = 13 Then
            btnsave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes every checked dg2 row as an Issue_Item line under the current cno id, then refreshes
    ''' the item list and the balances.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim iMain, iCount As Integer
            iMain = cno.Text

            iCount = 0

            For Each rw As DataGridViewRow In dg2.Rows

                Try
                    Dim [iS] As Boolean
                    ' Convert.ToBoolean returns False for Nothing, so unchecked rows and the
                    ' grid's blank new row are both skipped.
                    [iS] = System.Convert.ToBoolean(rw.Cells("checkBoxColumn").Value)
                    If Not [iS] Then Continue For
                    Dim iqId, i3, i6, i7, i2 As String
                    Dim ruqty As Double
                    Dim qty As Double
                    ' Cells are read by position using the layout built in
                    ' cnam1_SelectedIndexChanged: 1 GRNno, 2 Commodity, 3 Unit, 4 Location, 12
                    ' balance, 13 quantity to issue, 14 remark.
                    iqId = IIf(rw.Cells(1).Value.ToString = "", 0, rw.Cells(1).Value.ToString)
                    i2 = IIf(rw.Cells(2).Value.ToString = "", "", rw.Cells(2).Value.ToString)
                    i3 = IIf(rw.Cells(3).Value.ToString = "", "", rw.Cells(3).Value.ToString)
                    i6 = IIf(rw.Cells(4).Value.ToString = "", "", rw.Cells(4).Value.ToString)
                    ruqty = IIf(rw.Cells(12).Value.ToString = "", 0, rw.Cells(12).Value.ToString)

                    qty = IIf(rw.Cells(13).Value.ToString = "", 0, rw.Cells(13).Value.ToString)
                    i7 = IIf(rw.Cells(14).Value.ToString = "", "", rw.Cells(14).Value.ToString)

                    ' The quantity must be above zero and no more than the balance. With a balance
                    ' of 50, entering 50 is saved, while 0 or 60 shows the message and that row is
                    ' skipped.
                    If qty <= 0 Or qty > ruqty Then
                        MsgBox(i2 & " quantity Higher than Balance or Zero")
                        Continue For

                    End If
                    ' The positional values go in the order Issue_Id, Commodity, Unit, Qty,
                    ' ItemRem, Location, GRNno, so the parameters are added as i2, i3, i7, i6.
                    st = "insert into Issue_Item values(" & CLng(cno.Text) & _
                    ",?,?," & qty & ",?,?," & CDbl(iqId) & ")"

                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", i2)
                    cmd.Parameters.AddWithValue("?", i3)
                    cmd.Parameters.AddWithValue("?", i7)
                    cmd.Parameters.AddWithValue("?", i6)
                    Dim x As Integer
                    x = cmd.ExecuteNonQuery()
                    If x <> 0 Then iMain = iMain + 1

                    ' Only rows whose insert did not throw are counted; a failing row is passed
                    ' over silently by the empty Catch.
                    iCount = iCount + 1


                Catch ex As Exception

                End Try
            Next

            MsgBox("No.of Rows Saved=" & iCount)

            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & CLng(cno.Text)
            disp(st)
            ' Calling the commodity handler again recomputes the balances, so the quantities just
            ' issued are subtracted from the balances shown in dg2.
            cnam1_SelectedIndexChanged(sender, e)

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

    Private Sub txtq1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qty.KeyDown
        ' Any other key clears the whole box and is not typed into it.
        Dim isNotNumber As Boolean = (
        (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso
        (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) AndAlso
        e.KeyCode <> Keys.Back AndAlso
        e.KeyCode <> Keys.Enter AndAlso
        e.KeyCode <> Keys.OemPeriod AndAlso
        e.KeyCode <> Keys.Decimal)

        ' Any key outside the allowed set fails this test, including Shift or minus, and clears
        ' the whole box.
        If isNotNumber Then
            MsgBox("Enter A Number")
            qty.Text = ""
            e.SuppressKeyPress = True
        End If
        ' Enter is in the allowed set, so it reaches this step without clearing the box and moves
        ' on to the remark field.
        If e.KeyCode = 13 Then
            rem1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Refreshes the project list each time the box is clicked. UNION merges the current and old
    ''' master tables and removes duplicates; the query on the line before is replaced.
    ''' </summary>
    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proj.Click
        st = "select distinct IssueToProject from Issue_Master order by 1"
        st = "select distinct IssueToProject from Issue_Master union select distinct IssueToProject from Issue_MasterOLD order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        proj.Items.Clear()
        For i = 0 To r - 1
            proj.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next

    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proj.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Saves a new issue header and then unlocks the item tab. The user must do this before any
    ''' items can be added.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMast.Click
        Try
            If cno.Text.Trim() = "" Or proj.Text.Trim() = "" Or RefNo.Text = "" Then
                MsgBox(" Empty Field.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' nextId overwrites cno with max+1 just before the insert, so whatever id is shown is
            ' replaced and the header always gets a fresh number.
            nextId()


            ' Positional values: id, date text, project, RefNo, vehicle, remark, two fixed values
            ' ('' and 'n'), the current user as uuid[uuname], today's date, flat, floor.
            ' cno_SelectedIndexChanged reads flat and floor back from columns 10 and 11.
            st = "insert into Issue_Master values(" & CLng(cno.Text.Trim()) & ",'" & cdat.Text.Trim() & "',?,?,?,?,'','n',?,'" & Now.Date & "',?,?)"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", proj.Text.Trim())
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim())
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("?", flat.Text)
            cmd.Parameters.AddWithValue("?", floor.Text)
            cmd.ExecuteNonQuery()

            MsgBox("Successful.")
            tab1.Enabled = True
            ' Hiding the save button stops the same header from being inserted twice; Button5 and
            ' new_inv show it again.
            saveMast.Visible = False

        Catch ex As Exception
            ' Every failure, not only a key clash, is reported under this message with the
            ' exception text.
            MsgBox("Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Proposes the next issue id in the same way as nextId and shows the header save button again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString()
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

    Private Sub cno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.Click
        lds = New DataSet
        st = "select * from issue_Master order by Issue_Id"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.Fill(lds, "Issue_Master")

        cno.Items.Clear()
        For i = 0 To lds.Tables("issue_Master").Rows.Count - 1
            ' Ids are added as the database values, as the form load and Refresh add them.
            cno.Items.Add(lds.Tables("issue_Master").Rows(i).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Deletes the current issue header and all of its item lines after the user confirms.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Anything but Yes, including Cancel or closing the dialog, aborts. Exit Sub still
            ' runs Finally, so the connection is closed.
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            ' r keeps the header delete count, which decides the message below. The item lines are
            ' deleted whatever that count is.
            st = "delete from  issue_master where Issue_Id=" & CLng(cno.Text)
            cmd = New OleDb.OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery()
            st = "delete from  issue_Item where Issue_Id=" & CLng(cno.Text)
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            If r = 0 Then
                MsgBox("Invalid Issue Return.")
            Else
                MsgBox("Successfully Delete.")
            End If
            proj.Text = ""
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""

            Dim ddl As DataSet
            ddl = New DataSet
            dg1.DataSource = ddl
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads the chosen issue's header into the input boxes by column position and lists its items
    ''' in dg1. A non-numeric cno makes CLng throw, and the Catch reports it.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try

            st = "select * from Issue_Master where Issue_Id=" & CLng(cno.Text)
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                cdat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString
                proj.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString
                RefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString
                tno.Text = ds.Tables("Issue_Master").Rows(0).Item(4).ToString
                crem.Text = ds.Tables("Issue_Master").Rows(0).Item(5).ToString
                flat.Text = ds.Tables("Issue_Master").Rows(0).Item(10).ToString
                floor.Text = ds.Tables("Issue_Master").Rows(0).Item(11).ToString

            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & CLng(cno.Text)
            disp(st)
            tab1.Enabled = True
        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs the given item query into dg1 and totals the quantity column. Callers pass a column
    ''' list that puts Qty at index 5.
    ''' </summary>
    Public Sub disp(ByVal ss As String)
        Dim dd1 As DataSet
        dd1 = New DataSet
        ' Binding an empty DataSet first clears the grid before the new rows load.
        dg1.DataSource = dd1
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(dd1, "Purchase_item")
        dg1.DataSource = dd1
        dg1.DataMember = "Purchase_Item"
        dg1.Columns(2).Width = 300
        icount.Text = "No. of Item=" & r

        Dim totalq, totalp As Double
        totalq = 0
        totalp = 0
        If r <> 0 Then
            ' The total is the sum of column 5. For example, quantities 2.5 and 1.25 display as
            ' "Total Quantity=3.750".
            For i = 0 To r - 1
                totalq = totalq + dd1.Tables("Purchase_item").Rows(i).Item(5)
            Next
        End If
        totq.Text = "Total Quantity=" & Format(totalq, "0.000")
    End Sub


    ''' <summary>
    ''' Removes one item line from the current issue. The commodity, location and GRN are the values
    ''' that dg1_CellDoubleClick placed in the input boxes.
    ''' </summary>
    Private Sub dele_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele_item.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cno.Text = "" Or cnam1.Text.Trim() = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            st = "delete from  issue_Item where Commodity=? and Location=? and GRNno=" & CDbl(grnNo.Text) & " and Issue_Id=" & CLng(cno.Text)
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.ExecuteNonQuery()

            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & CLng(cno.Text)
            disp(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked item row into the input boxes so it can be deleted, using the same column
    ''' positions as the disp query.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' -1 is the header row and the last index is the grid's blank new row; neither holds
            ' an item.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub

            Else

                ' The GRN copy has its own Try, so a value that cannot be assigned leaves grnNo
                ' unchanged without stopping the copy of the other fields.
                Try
                    grnNo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
                Catch ex As Exception

                End Try
                cnam1.Text = dg1.Rows(e.RowIndex).Cells(2).Value
                uni1.Text = dg1.Rows(e.RowIndex).Cells(3).Value
                loc1.Text = dg1.Rows(e.RowIndex).Cells(4).Value
                qty.Text = dg1.Rows(e.RowIndex).Cells(5).Value
                rem1.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Updates the current header by deleting it and inserting it again inside one transaction, so
    ''' a failed insert rolls the delete back. The item lines are not touched, and the user and date
    ''' columns are stamped again.
    ''' </summary>
    Private Sub modify_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modify_item.Click
        Dim tx As OleDb.OleDbTransaction = Nothing
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cno.Text.Trim() = "" Or proj.Text.Trim() = "" Then
                MsgBox(" Empty Field Project.")
                Exit Sub
            End If

            st = "delete from  issue_master where Issue_Id=" & CLng(cno.Text)
            tx = cn.BeginTransaction()
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.ExecuteNonQuery()

            st = "insert into Issue_Master values(" & CLng(cno.Text.Trim()) & ",'" & cdat.Text.Trim() & "',?,?,?,?,'','n',?,'" & Now.Date & "',?,?)"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", proj.Text.Trim())
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim())
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("?", flat.Text)
            cmd.Parameters.AddWithValue("?", floor.Text)
            cmd.ExecuteNonQuery()
            tx.Commit()
            ' Clearing tx after Commit makes sure the Catch never calls Rollback on a transaction
            ' that is already committed.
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
    ''' Steps cno back to the previous id in its list. IndexOf compares with Equals against a boxed
    ''' Integer, so a match needs list items of that same type.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim isrc As String
        Dim iOrder As Integer
        Dim iPos As Integer

        isrc = Me.cno.Text
        If isrc = "" Or cno.Items.Count = 0 Then
            Exit Sub
        End If
        If Not Integer.TryParse(isrc, iOrder) Then Exit Sub
        iPos = cno.Items.IndexOf(iOrder)
        ' -1 (id not in the list) and 0 (already the first id) both stop here.
        If iPos < 1 Then
            Exit Sub
        End If
        iPos = iPos - 1

        cno.Text = cno.Items(iPos)
    End Sub

    ''' <summary>
    ''' Steps cno forward to the next id in its list; an empty box goes to the first id.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim isrc As String
        Dim iOrder As Integer
        Dim iPos As Integer = 0
        isrc = Me.cno.Text
        If cno.Items.Count = 0 Then Exit Sub
        If isrc = "" Then
            iPos = 0
        Else
            If Not Integer.TryParse(isrc, iOrder) Then Exit Sub
            ' An id that is not in the list gives -1, which the +1 below turns into 0, so the
            ' first id is selected. The last id stays where it is.
            iPos = cno.Items.IndexOf(iOrder)
            If iPos = cno.Items.Count - 1 Then
                Exit Sub
            End If
            iPos = iPos + 1
        End If

        cno.Text = cno.Items(iPos)

    End Sub

    ''' <summary>
    ''' Resets the form for a new issue: it clears the inputs and grids, reloads the id list and
    ''' proposes the next id.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click

        saveMast.Visible = True
        Try
            dg2.Columns.Remove("checkBoxColumn")
            dg2.Columns.Remove("tb")
        Catch ex As Exception

        End Try

        Try
            co2.Text = 0
            grnNo.Text = 0
            loc1.Text = ""
            RefNo.Text = ""
            tno.Text = ""

            uni1.Text = ""
            qty.Text = 0
            rem1.Text = ""

            floor.Text = ""
            st = "select  Issue_Id from Issue_Master order by Issue_Id"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0))
            Next

            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds

            ' The item tab stays disabled until the new header is saved, because its items need an
            ' existing Issue_Id.
            tab1.Enabled = False
            proj.Text = ""
            iad.Text = ""
            txtitem.Text = ""
            txtqty.Text = ""
            cnam1.Text = ""
            totq.Text = ""
            nextId()
        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Sets cno to max(Issue_Id)+1, or to 1 when the table is empty, in which case max gives DBNull
    ''' and so "".
    ''' </summary>
    Public Sub nextId()
        st = "select max(Issue_Id) from Issue_Master"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "Issue_Master")
        ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString()
        If ss = "" Then
            cno.Text = 1
        Else
            cno.Text = ss + 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Issue_Print with one row for each item of the current issue, each joined to its
    ''' header. It then leaves the print query in stPrint and "issue" in Module1.Type before opening
    ''' the report form.
    ''' </summary>
    Private Sub printItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printItem.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from Issue_Print"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The inner join means an issue with no items puts nothing into Issue_Print.
            st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m ,Issue_item i where m.Issue_Id=" & CLng(cno.Text) & " AND m.Issue_Id=i.Issue_Id"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Module1.Type = "issue"

            st = "select * from Issue_print order by Commodity"
            stPrint = st
            Dim rp As New RepotPRINT
            rp.Show()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
    ''' <summary>
    ''' Releases one reference to a COM object and forces a collection. Setting obj only clears this
    ''' ByVal parameter, so callers clear their own variables.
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
    ''' Writes dg1 to report.xls through Excel automation and opens it. Headers go in row 1 and data
    ''' from row 2, with both grid indices shifted by one because Excel cells start at 1.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim iColumnCount As Integer
        Dim iRowCount As Integer
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim missingValue As Object = System.Reflection.Missing.Value
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            Dim osheet As Microsoft.Office.Interop.Excel.Worksheet
            oExcel = New Microsoft.Office.Interop.Excel.Application
            oBook = oExcel.Workbooks.Add(missingValue)

            osheet = oBook.Sheets.Item("sheet1")

            For iColumnCount = 0 To dg1.ColumnCount - 1
                osheet.Cells(1, iColumnCount + 1) = dg1.Columns(iColumnCount).HeaderText
            Next
            ' RowCount - 2 leaves out the grid's blank new row.
            For iRowCount = 0 To dg1.RowCount - 2

                For iColumnCount = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as text, so date and code
                    ' columns are not reformatted; for example, a code 00123 keeps its zeros.
                    If dg1.Columns(iColumnCount).HeaderText.ToLower.Contains("dat") Then
                        osheet.Cells(iRowCount + 2, iColumnCount + 1) = "'" + dg1.Item(iColumnCount, iRowCount).Value.ToString
                    Else
                        osheet.Cells(iRowCount + 2, iColumnCount + 1) = dg1.Item(iColumnCount, iRowCount).Value.ToString
                    End If
                    If dg1.Columns(iColumnCount).HeaderText.ToLower.Contains("code") Then
                        osheet.Cells(iRowCount + 2, iColumnCount + 1) = "'" + dg1.Item(iColumnCount, iRowCount).Value.ToString
                    End If

                Next
            Next

            osheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the current working directory, and the same
            ' path is opened below.
            osheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            oBook.Close()
            oExcel.Quit()
            Me.releaseObject(oExcel)
            Me.releaseObject(oBook)
            Me.releaseObject(osheet)
            oExcel = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' On any failure the Excel instance, which may still be Nothing, is passed with the
            ' exception to excelExportFailed.
            excelExportFailed(oExcel, ex)
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sf As New SetOpening
        sf.Show()
    End Sub

    ''' <summary>
    ''' Binds dg1 to a header-and-item query and freezes the columns through index 5. Freezing a
    ''' DataGridView column also freezes every column to its left.
    ''' </summary>
    Public Sub showMaster(ByVal st As String)
        Try
            Dim dd1 As New DataSet
            dg1.DataSource = dd1
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(dd1, "chal")
            If r <> 0 Then
                dg1.DataSource = dd1
                dg1.DataMember = "chal"
                dg1.Columns(2).Width = 300
                dg1.Columns(5).Frozen = True
                icount.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
            End If
        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists every issue with its items; issues that have no items are left out by the inner join.
    ''' </summary>
    Private Sub allM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allM.Click
        st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where m.Issue_Id=i.Issue_Id order by m.Issue_Id"
        showMaster(st)
    End Sub


    ''' <summary>
    ''' Makes sure the Photo folder exists under the startup path, then opens the document form for
    ''' the current issue id.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If cno.Text.Trim() = "" Then
            MsgBox(" Empty Field Data.")

        ElseIf cno.Text <> "" Then
            If Not System.IO.Directory.Exists(Application.StartupPath & "\Photo") Then System.IO.Directory.CreateDirectory(Application.StartupPath & "\Photo")
            Dim sd = New SetDocumentIssue
            sd.bno = cno.Text
            sd.Show()
        Else
            MsgBox("Issue ID Not Given.")
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the issued-by list with distinct values each time the box is clicked.
    ''' </summary>
    Private Sub iBy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles iBy.Click
        st = "select distinct IssuedBy from Issue_Master order by 1"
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
    ''' Refreshes the vehicle list with distinct values each time the box is clicked.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from Issue_Master order by 1"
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

    Private Sub loc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc1.Click

    End Sub

    Private Sub loc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc1.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rp As New RepotPRINT
        rp.Show()
    End Sub

    ''' <summary>
    ''' Runs whatever query st holds at the time and reads the first row by position into the item
    ''' fields. Any failure, including no rows, shows the same message.
    ''' </summary>
    Private Sub purNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            cnam1.Text = dsDepo.Tables("cha").Rows(0).Item(1).ToString
            uni1.Text = dsDepo.Tables("cha").Rows(0).Item(2).ToString
            qty.Text = dsDepo.Tables("cha").Rows(0).Item(4).ToString
            loc1.Text = dsDepo.Tables("cha").Rows(0).Item(12).ToString
        Catch ex As Exception
            MsgBox("No Item Present.")

        End Try


    End Sub

    ''' <summary>
    ''' Refreshes the reference list each time the box is clicked, so new references saved in this
    ''' session appear.
    ''' </summary>
    Private Sub RefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefNo.Click

        Try
            st = "select distinct RefNo from Issue_Master order by 1"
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

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Lists the issues and items for one reference. Single quotes are doubled to make a valid SQL
    ''' literal; for example, A'1 becomes A''1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If RefNo.Text.Trim() = "" Then
            MsgBox(" Empty RefNo Data.")
            Exit Sub
        End If
        st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where m.Issue_Id=i.Issue_Id and RefNo='" & RefNo.Text.Replace("'", "''") & "' order by m.Issue_Id"
        showMaster(st)

    End Sub

    ''' <summary>
    ''' Narrows the commodity list to names that contain the typed text anywhere, then opens the
    ''' drop-down to show the matches.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim sTex As String
        sTex = cnam1.Text
        st = "select distinct Commodity from PurchaseItem  where Commodity  like ? order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", "%" & sTex & "%")
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam1.Items.Clear()
        For i = 0 To r - 1
            cnam1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        cnam1.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Restores the full commodity list after a search has narrowed it.
    ''' </summary>
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            st = "select  distinct Commodity from PurchaseItem order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dd As New DataSet
            Dim rc As Integer
            rc = adp.Fill(dd, "cha")
            cnam1.Items.Clear()
            For i = 0 To rc - 1
                cnam1.Items.Add(dd.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
End Class
