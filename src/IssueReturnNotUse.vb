' Records the return of stock against an existing issue. Picking a number in cno loads its
' Issue_Master header into the text boxes, its Issue_Item lines into dg1 and its Issue_ItemReturn
' lines into dg2. Clicking a dg1 row copies that line into the edit boxes. dele_item then
' subtracts the returned quantity from Issue_Item, logs it in Issue_ItemReturn and refreshes both
' grids. new_inv clears the form, proposes the largest Issue_Id plus one and disables tab1, which
' a saved header or a loaded issue enables again. The handlers share the form fields st, r, i and
' ss; handlers that write open the connection themselves and close it in Finally, while reads go
' through Fill.
Imports System.Data.OleDb

Public Class IssueReturnNotUse
    ''' <summary>
    ''' r receives the row count of the latest Fill and i serves as a loop index. Like st (SQL text)
    ''' and ss (text of the highest Issue_Id), both are overwritten by whichever handler runs next.
    ''' </summary>
    Dim pid, qt, ur, r, pp3, i As Integer
    Dim par, m_t, rema, st, ss, qtyModify As String
    Dim dd1, lds As DataSet
    ''' <summary>
    ''' Loads each distinct Commodity from PurchaseItem into cnam1, then proposes the next issue
    ''' number. Any error is shown in a message and the form still opens.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select  distinct Commodity from PurchaseItem"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsItem As New DataSet
            ' n is the number of rows Fill added, which bounds the loop below.
            Dim n As Integer = adp.Fill(dsItem, "cha")
            cnam1.Items.Clear()
            For i = 0 To n - 1
                cnam1.Items.Add(dsItem.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ' max() over an empty table returns one null row whose ToString is empty, so ss is
            ' blank only when Issue_Master has no rows.
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString

            ' The string ss is converted to a number before the addition. A maximum of 41 gives
            ' 42, and an empty table starts numbering at 1.
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = ss + 1
            End If
            cnam1.Focus()
        Catch ex As Exception
            MsgBox(" Initial Entry." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub cnam1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnam1.Click

    End Sub

    ''' <summary>
    ''' Looks up the chosen commodity in CommoLocation and shows its fifth column (index 4) in uni1.
    ''' When several rows match, only the first is used.
    ''' </summary>
    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged
        st = "select * from CommoLocation where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        ' OleDb ignores parameter names and binds by position, so each ? takes the values in the
        ' order they are added.
        adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            MsgBox("Invalid Commodity.")
        End If
    End Sub
    ''' <summary>
    ''' Enter in the remark box moves to btnsave, and Enter on btnsave returns to cnam1, giving a
    ''' keyboard loop for entering lines.
    ''' </summary>
    Private Sub txtrem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rem1.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnsave.Focus()
        End If
    End Sub
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
    End Sub

    Private Sub btnsave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnsave.KeyDown
        If e.KeyCode = Keys.Enter Then
            cnam1.Focus()
        End If
    End Sub

    Private Sub txtq1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qty.KeyDown
        ' Key codes 48–57 are the top-row digits and 96–105 the keypad digits. Any key outside
        ' those, Backspace, Enter and the two period keys clears the whole box and is swallowed;
        ' this includes arrows and Delete.
        If (e.KeyCode < 48 Or e.KeyCode > 57) And (e.KeyCode < 96 Or e.KeyCode > 105) And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.OemPeriod And e.KeyCode <> Keys.Decimal Then
            MsgBox("Enter A Number")
            qty.Text = ""
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Enter Then
            rem1.Focus()
        End If
    End Sub

    Private Sub sit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sit.Click
        ' UNION drops duplicates between the two issue tables, and order by 1 sorts on the single
        ' column. The list is rebuilt on every click, so it includes rows saved since the form
        ' opened.
        st = "select distinct IssueToProject from Issue_Master union select distinct IssueToProject from Issue_MasterOLD order by 1"
        adp = New OleDbDataAdapter(st, cn)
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
    ''' Saves a header for the number in cno into Issue_MasterReturn and enables tab1 only on
    ''' success. The insert mixes eight parameters with four literal values in fixed positions, so
    ''' the order of the AddWithValue calls must match the table's column order.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMast.Click
        Try
            If cno.Text.Trim = "" Or sit.Text.Trim = "" Or RefNo.Text = "" Then
                MsgBox(" Empty Field.")
                Exit Sub
            End If
            ' ExecuteNonQuery needs an open connection, unlike Fill. Finally closes it again on
            ' every path, including the early Exit Sub.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "insert into Issue_MasterReturn values(?,?,?,?,?,?,'','n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text.Trim))
            cmd.Parameters.AddWithValue("?", cdat.Text.Trim)
            cmd.Parameters.AddWithValue("?", sit.Text.Trim)
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", crem.Text)
            ' The user stamp is written as uuid[uuname], and the next value is today's date as
            ' text.
            cmd.Parameters.AddWithValue("?", uuid + "[" + uuname + "]")
            cmd.Parameters.AddWithValue("?", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            MsgBox("Successful.")
            tab1.Enabled = True
        Catch ex As Exception
            ' Every exception lands here, whatever its cause, and its full text follows the
            ' message.
            MsgBox("Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the next issue number the same way as the load handler and shows saveMast.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDbDataAdapter(st, cn)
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
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Refills cno with every Issue_Id in ascending order on each click. The up and down buttons
    ''' step through this list.
    ''' </summary>
    Private Sub cno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.Click
        lds = New DataSet
        st = "select * from issue_Master order by Issue_Id"
        adp = New OleDbDataAdapter(st, cn)
        adp.Fill(lds, "Issue_Master")
        cno.Items.Clear()
        For i = 0 To lds.Tables("issue_Master").Rows.Count - 1
            ' Column 0 holds the issue number, since the header inserts write cno first.
            cno.Items.Add(lds.Tables("issue_Master").Rows(i).Item(0))
        Next
    End Sub
    ''' <summary>
    ''' Deletes the header and then the item lines of the issue in cno after confirmation. The
    ''' dialog defaults to its second button, No, so pressing Enter cancels.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            st = "delete from  issue_master where Issue_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.ExecuteNonQuery()

            st = "delete from  issue_Item where Issue_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.ExecuteNonQuery()

            MsgBox("Successful Delete.")
            sit.Text = ""
            ' Binding an empty DataSet clears dg1, while dg2 keeps its rows.
            Dim ds As New DataSet
            dg1.DataSource = ds
        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads one issue: header fields first, then its lines into dg1 and its return lines into dg2,
    ''' with their counts in co and co2. Text that is not a number throws in CDbl and is reported. A
    ''' number with no header row stops before the grids are touched, so they still show the
    ''' previous issue.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try
            st = "select * from Issue_Master where Issue_Id=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cno.Text))
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                ' Columns 1–5 are read back by position, in the same order the header inserts
                ' write cdat, sit, RefNo, tno and crem.
                cdat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString
                sit.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString
                RefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString
                tno.Text = ds.Tables("Issue_Master").Rows(0).Item(4).ToString
                crem.Text = ds.Tables("Issue_Master").Rows(0).Item(5).ToString
            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If
            ' Pointing the grid at an empty set first drops the old binding before the refill.
            Dim dss As New DataSet
            dg1.DataSource = dss
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cno.Text))
            r = adp.Fill(dss, "item")
            dg1.DataSource = dss
            dg1.DataMember = "item"
            ' co and co2 get the bare row counts here, whereas disp and showMaster write co as
            ' "No. of Item=n".
            co.Text = r
            Dim dss2 As New DataSet
            dg2.DataSource = dss2
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemReturn where Issue_Id=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cno.Text))
            r = adp.Fill(dss2, "item")
            dg2.DataSource = dss2
            dg2.DataMember = "item"
            co2.Text = r
            tab1.Enabled = True
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Runs the given SQL text as is into a fresh DataSet bound to dg1 and shows the row count in
    ''' co.
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim ds1 As New DataSet
        dg1.DataSource = ds1
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "Purchase_item")
        dg1.DataSource = ds1
        dg1.DataMember = "Purchase_Item"
        co.Text = "No. of Item=" & r
    End Sub
    ''' <summary>
    ''' Records the return of the line copied from dg1. qtyOrg holds the issued quantity and qty the
    ''' amount typed, and their difference must be above zero. With 10 issued, returning 4 passes
    ''' (10 − 4 = 6), while returning 10 gives 0 and is refused.
    ''' </summary>
    Private Sub dele_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele_item.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cno.Text = "" Or cnam1.Text.Trim = "" Or qty.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            Dim iissu As Integer = qtyOrg.Text - qty.Text
            If iissu <= 0 Then
                MsgBox("Wrong Return Quantity. Check It.")
                Exit Sub
            End If
            If MessageBox.Show("Confirm Return. yes/no. Data will not be recover after Return.", "Return", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            ' Subtracts the returned amount from the issue line matching commodity, location, GRN
            ' number and issue number, then logs the same amount in Issue_ItemReturn.
            st = "Update issue_Item set Qty=Qty-? where Commodity=? and Location=? and GRNno=? and Issue_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(qty.Text))
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.ExecuteNonQuery()

            ' Values go in by position: issue number, commodity, unit, quantity, remark, location,
            ' GRN number.
            st = "insert into Issue_ItemReturn values(?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.Parameters.AddWithValue("?", uni1.Text)
            cmd.Parameters.AddWithValue("?", CDbl(qty.Text))
            cmd.Parameters.AddWithValue("?", rem1.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            Dim n As Integer = cmd.ExecuteNonQuery()

            ' cno.Text passes through CDbl first, so only a number is concatenated into this
            ' query.
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & CDbl(cno.Text)
            Call disp(st)

            ' Reloads the return lines so dg2 shows the row just inserted.
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemReturn where Issue_Id=?"
            Dim ds As New DataSet
            dg2.DataSource = ds
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cno.Text))
            r = adp.Fill(ds, "item")
            dg2.DataSource = ds
            dg2.DataMember = "item"
        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the header of the issue in cno by deleting its Issue_Master row and inserting one
    ''' built from the current fields. The delete comes first so the same Issue_Id is not stored
    ''' twice. Item lines are left unchanged.
    ''' </summary>
    Private Sub modify_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modify_item.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cno.Text.Trim = "" Or sit.Text.Trim = "" Then
                MsgBox(" Empty Field Project.")
                Exit Sub
            End If
            st = "delete from  issue_master where Issue_Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.ExecuteNonQuery()

            ' Same column layout as the Issue_MasterReturn insert; the stored date becomes
            ' today's.
            st = "insert into Issue_Master values(?,?,?,?,?,?,'','n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text.Trim))
            cmd.Parameters.AddWithValue("?", cdat.Text.Trim)
            cmd.Parameters.AddWithValue("?", sit.Text.Trim)
            cmd.Parameters.AddWithValue("?", RefNo.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", uuid + "[" + uuname + "]")
            cmd.Parameters.AddWithValue("?", CStr(Now.Date))
            cmd.ExecuteNonQuery()

            MsgBox("Successful Update.")
            tab1.Enabled = True
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Steps cno back to the previous listed number. FindStringExact returns −1 for an unlisted
    ''' number and 0 for the first item, and both cases stop here. With items 5, 6, 7 and 6 typed,
    ''' index 1 becomes 0 and cno shows 5.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim i, w As Integer
        Dim ss As String
        ss = cno.Text
        If ss = "" Or cno.Items.Count = 0 Then
            Exit Sub
        End If
        ' Parsing and re-formatting drops leading zeros, so "06" still matches the item "6".
        If Not Integer.TryParse(ss, w) Then Exit Sub
        i = cno.FindStringExact(CStr(w))
        If i < 1 Then Exit Sub
        i = i - 1
        cno.Text = cno.Items.Item(i)
    End Sub
    ''' <summary>
    ''' Steps cno forward. A blank box jumps to the first item, and an unlisted number gives −1 + 1
    ''' = 0, which also lands on the first item. On the last item nothing changes.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i, w As Integer
        Dim ss As String
        i = 0
        ss = cno.Text
        If cno.Items.Count = 0 Then
            Exit Sub
        End If
        If ss = "" Then
            i = 0
        Else
            If Not Integer.TryParse(ss, w) Then Exit Sub
            i = cno.FindStringExact(CStr(w))
            If i = cno.Items.Count - 1 Then Exit Sub
            i = i + 1
        End If
        cno.Text = cno.Items.Item(i)
    End Sub
    ''' <summary>
    ''' Prepares a fresh issue. It removes two named dg2 columns, ignoring the error when they are
    ''' absent, then resets the fields and refills cno. cno gets max(Issue_Id) + 1, and tab1 is
    ''' disabled until a header is saved or an issue is loaded.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        saveMast.Visible = True
        Try
            ' If the first column is missing, the exception also skips the second removal.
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


            st = "select  Issue_Id from Issue_Master order by Issue_Id"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' One empty DataSet clears both grids.
            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            st = "select max(Issue_Id) from Issue_Master"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = ss + 1
            End If
            tab1.Enabled = False
            sit.Text = ""
            cnam1.Text = ""
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Stages the chosen issue for printing. Issue_Print is emptied and then filled with one row
    ''' per item line joined to its header. [Type] and stPrint are set before the RepotPRINT window
    ''' is created.
    ''' </summary>
    Private Sub printItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printItem.Click
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from Issue_Print"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' m.* supplies the header columns first, followed by the listed item columns, so
            ' Issue_Print's column order must match this layout.
            st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m ,Issue_item i where m.Issue_Id=? AND m.Issue_Id=i.Issue_Id"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cno.Text))
            cmd.ExecuteNonQuery()
            [Type] = "issue"
            st = "select * from Issue_print order by Commodity"
            stPrint = st
            ' This local r hides the form's row-count field within this handler.
            Dim r As New RepotPRINT
            r.Show()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Releases the runtime's COM reference to obj and forces a garbage collection in Finally,
    ''' whether or not the release succeeded.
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
    ''' Copies dg1 into a new Excel workbook through COM interop, with headers in row 1 and data
    ''' from row 2. It then saves the workbook as report.xls in the current directory and opens that
    ''' file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i, j As Integer
        Dim missing As Object
        Dim app As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            missing = System.Reflection.Missing.Value
            app = New Microsoft.Office.Interop.Excel.Application
            Dim book As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add(missing)
            Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = CType(book.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)

            For i = 0 To dg1.ColumnCount - 1
                sheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' RowCount − 2 leaves out the grid's last row, the same row dg1_CellClick refuses.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the cell as text. Columns whose
                    ' header contains "dat" or "code" are therefore not turned into dates or
                    ' numbers.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        sheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    Else
                        sheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                    End If
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        sheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    End If
                Next
            Next
            sheet.Cells.EntireColumn.AutoFit()
            sheet.SaveAs(IO.Path.GetFullPath("report.xls"), missing, missing, missing, missing, missing, missing, missing, missing, missing)
            book.Close(missing, missing, missing)


            ' Excel is quit and its objects released before the saved file is reopened with
            ' Process.Start.
            app.Quit()
            releaseObject(app)
            releaseObject(book)
            releaseObject(sheet)
            app = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            excelExportFailed(app, ex)
        End Try
    End Sub
    Private Sub poItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim g As New SetOpening
        g.Show()
    End Sub

    ''' <summary>
    ''' Binds dg1 to the result of the given query. When no rows come back, the grid stays on the
    ''' empty set assigned first and a message is shown.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try
            Dim ds1 As New DataSet
            dg1.DataSource = ds1
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "chal")
            If r <> 0 Then
                dg1.DataSource = ds1
                dg1.DataMember = "chal"
                co.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
            End If
        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle list from distinct Issue_Master values on each click, in the same way
    ''' as sit and RefNo.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from Issue_Master order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()
        For i = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Copies the clicked line into the edit boxes for dele_item, refusing the header (−1) and the
    ''' grid's last row. Cells are read by position from the Issue_Item query: 1 GRNno, 2 Commodity,
    ''' 3 Unit, 4 Location, 5 Qty, 6 ItemRem.
    ''' </summary>
    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            If (e.RowIndex < 0) Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' GRNno has its own Try, so a value that cannot be assigned leaves the previous grnNo
            ' while the other cells still load.
            Try
                grnNo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try
            cnam1.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            uni1.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            loc1.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            qty.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            ' qtyOrg keeps the issued amount so dele_item can check the returned quantity against
            ' it.
            qtyOrg.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rem1.Text = dg1.Rows(e.RowIndex).Cells(6).Value

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub dg1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Rebuilds the list of distinct reference numbers on each click, and any query error is shown
    ''' in a message.
    ''' </summary>
    Private Sub RefNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try
            st = "select distinct RefNo from Issue_Master order by 1"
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
End Class
