Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Form for recording transfers of stock between locations. A master row in SiteToSiteMaster
''' carries the transfer ID, date, source location, reference, truck and remarks. Item rows in
''' SiteToSiteItem share that ID, and the form also offers date, site and item reports plus an Excel
''' export. Most methods go through the shared st, adp, cmd, r, ds, ds1 and cn variables, so each
''' query overwrites the previous one's command text and row count.
''' </summary>
Public Class SiteToSiteTransfer
    ''' <summary>
    ''' Releases a COM object and forces a collection. Setting obj to Nothing clears only this ByVal
    ''' parameter, so the caller's variable still holds its reference; that is why exp_excel_Click
    ''' also sets Excel = Nothing itself. GC.Collect sits in Finally, so it runs whether or not the
    ''' release threw.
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
    ''' Opening the form reuses the "new" button handler, so first load and a later reset go through
    ''' the same initialisation.
    ''' </summary>
    Private Sub GodownTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Resets the form for a new transfer. It drops the grid columns that loc1_SelectedIndexChanged
    ''' adds, rebinds both grids to an empty DataSet, reloads the location and ID lists, proposes
    ''' the next ID and clears every entry field. btnsave stays disabled until a master row is saved
    ''' or loaded.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            ' Columns.Remove throws when the named column is absent, as on first load, and the
            ' empty Catch swallows that. Because all three removals share one Try, a missing first
            ' column also skips the removal of the later ones.
            Try
                dg2.Columns.Remove("checkBoxColumn")
                dg2.Columns.Remove("cb")
                dg2.Columns.Remove("tb")
            Catch ex As Exception
            End Try
            ' Binding both grids to a fresh DataSet with no DataMember leaves them showing no
            ' rows.
            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            Dim ds1 As DataSet = New DataSet

            st = "select distinct Location from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Fill returns the number of rows added, and the loop below uses that count as its
            ' bound.
            r = adp.Fill(ds1, "cha")
            loc1.Items.Clear()
            Dim i As Integer
            For i = 0 To r - 1
                loc1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            ' The IDs are loaded in ascending order, so list position matches ID order;
            ' upMemo_Click and downMemo_Click rely on this to step through transfers.
            st = "select  ID from SiteToSiteMaster order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' Runs after the list is filled, so cNo shows max(ID)+1, a value that is not yet an
            ' item in its own list.
            NextID()
            cnam1.Text = ""
            uni1.Text = ""
            RefNo.Text = ""
            loc1.Text = ""
            ' The quantity is reset to the text "0", the exact value btnsaveItem_Click treats as
            ' an empty quantity.
            qty1.Text = 0
            Tru1.Text = ""
            tranRem.Text = ""
            Rem1.Text = ""
            grnNo.Text = ""
            co.Text = ""
            co2.Text = ""
            woQty.Text = 0
            ' Stays disabled until save1_Click or cNo_SelectedIndexChanged enables it, so bulk
            ' item saving needs a master ID in place first.
            btnsave.Enabled = False

      
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Writes max(ID)+1 into cNo. An empty table makes max return DBNull, whose ToString is an
    ''' empty string, and that case starts numbering at 1. With IDs 1, 2 and 7 present, max is 7 and
    ''' cNo becomes 8; gaps are not reused.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from SiteToSiteMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As DataSet = New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            ' Subtracting 0 from the Object value forces late-bound numeric conversion before
            ' adding 1, so the result is arithmetic rather than string concatenation.
            Dim next_inv As Integer = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = next_inv
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

    ''' <summary>
    ''' Saves a new master row. It first checks that the source location exists in CommoLocation,
    ''' then recomputes the ID and inserts it. On success it reveals tab1 and enables btnsave so
    ''' items can be added under the new ID.
    ''' </summary>
    Private Sub save1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save1.Click

        If cNo.Text = "" Or loc1.Text = "" Then
            MsgBox(" Empty Location.")
            Exit Sub
        End If
        Try
            ' The location must appear in CommoLocation; r = 0 below means no match was found and
            ' nothing is written.
            st = "select * from CommoLocation where Location=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", loc1.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid 'From Site Name'. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If

            ' The adapter Fill calls above open and close the connection on their own, but
            ' ExecuteNonQuery needs it open, so it is opened here and closed again in Finally.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The ID is recomputed just before the insert, so whatever was typed or shown in cNo
            ' is replaced by the current max(ID)+1.
            NextID()
            st = "insert into SiteToSiteMaster values(?,?,?,?,?,?,'','n',?,?,'','')"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
            ' must follow the column order of the VALUES list. The fixed literals '', 'n', '' and
            ' '' fill the remaining positions.
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.Parameters.AddWithValue("?", RefNo.Text)
            cmd.Parameters.AddWithValue("?", Tru1.Text)
            cmd.Parameters.AddWithValue("?", tranRem.Text)
            ' Stores the user stamp as uuid followed by uuname in square brackets, for example
            ' "7[admin]".
            cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("?", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
            tab1.Visible = True
            btnsave.Enabled = True
        Catch ex As Exception
            ' Every failure lands here, including the connection, conversion and key errors, and
            ' they all get the same "already exist" text followed by the exception details.
            MsgBox("Transaction Already Exist. Improper Data." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub 

    ''' <summary>
    ''' Each click refills the truck drop-down with the distinct trucks already recorded on earlier
    ''' transfers.
    ''' </summary>
    Private Sub tTru1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tru1.Click
        st = "select Distinct Truck from SiteToSiteMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        Tru1.Items.Clear()
        For i = 0 To r - 1
            Tru1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub tTru1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tru1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Deletes the master row and then all its item rows by ID. The two deletes are separate
    ''' statements with no transaction, and the item delete runs even when no master row matched.
    ''' </summary>
    Private Sub delete1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete1.Click


        If MessageBox.Show(" Confirm Delete ? Master and Item data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            If cNo.Text = "" Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SiteToSiteMaster where ID=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' CInt throws on non-numeric text, which is caught and reported as improper data
            ' before anything is deleted.
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            r = cmd.ExecuteNonQuery()
            ' r is the number of master rows deleted; zero means the ID did not exist.
            If r <> 0 Then
                MsgBox(" Successfully Delete.")
            Else
                MsgBox(" Invalid Transfer No.")
            End If

            st = "delete from SiteToSiteItem where ID=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(" Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Steps to the previous ID in the list. Both the first item (index 0) and text that is not in
    ''' the list (IndexOf gives -1) wrap to the last item. For example, with items 1, 2, 5 and text
    ''' "1" or "9", cNo becomes "5". When the new text matches a list item, the combo box selects
    ''' it, which raises cNo_SelectedIndexChanged and loads that transfer.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim s As String = (cNo.Text)
        Dim n As Integer

        If s = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        Else

            n = cNo.Items.IndexOf(cNo.Text)
            If n < 1 Then
                cNo.Text = cNo.Items.Item(cNo.Items.Count - 1)
            Else
                n = n - 1
                cNo.Text = cNo.Items.Item(n)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Steps to the next ID. Empty text goes to the first item, and the last item stays put. Text
    ''' not in the list gives IndexOf -1, which becomes 0, the first item; with items 1, 2, 5 and
    ''' text "2", cNo becomes "5".
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim s As String = (cNo.Text)
        Dim n As Integer = 0
        If cNo.Items.Count = 0 Then
            Exit Sub
        Else
            If s = "" Then
                n = 0
            Else
                n = cNo.Items.IndexOf(cNo.Text)
                If n = cNo.Items.Count - 1 Then
                    Exit Sub
                End If
                n = n + 1

            End If
            cNo.Text = cNo.Items.Item(n)
        End If

    End Sub
    ''' <summary>
    ''' Loads the selected transfer. It clears the stock grid, reads the master fields by column
    ''' position, then shows that transfer's items in dg1 through dispItem and enables btnsave.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            dg2.Columns.Remove("checkBoxColumn")
            dg2.Columns.Remove("cb")
            dg2.Columns.Remove("tb")
        Catch ex As Exception
        End Try
        ds = New DataSet
        dg1.DataSource = ds
        dg2.DataSource = ds
        Try
            st = "select  * from SiteToSiteMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CInt(cNo.Text))
            Dim ds1 As DataSet = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Invalid Transaction.")
                Exit Sub
            End If

            ' The fields are read by position 1 to 5, which matches the order save1_Click and
            ' tranUpdate_Click insert them: date, location, reference, truck and remarks.
            cdat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            loc1.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
            RefNo.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
            Tru1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            tranRem.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
            tab1.Visible = True
            ' This column order puts Qty at index 5 for the total in dispItem, and GRNno through
            ' ItemRem at the cell indexes 1 to 6 that dg1_CellDoubleClick copies back into the
            ' entry fields.
            st = "select Id,GRNno,Commodity,Unit,ToLocation,Qty,ItemRem from SiteToSiteItem where Id=" & CInt(cNo.Text)
            dispItem(st)
            btnsave.Enabled = True
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString())
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Shows the rows of the given item query in dg1, writes the row count into co and sums the
    ''' column at index 5 into woQty. The query text is also kept in the shared st variable.
    ''' </summary>
    Sub dispItem(ByVal ss As String)
        Dim ds As DataSet = New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim i As Integer
        Dim qt As Double = 0
        For i = 0 To r - 1
            ' Adding the ToString result to a Double converts the text to a number. Rows with 10
            ' and 2.5 give qt = 12.5, which is shown as "12.500".
            qt = qt + ds.Tables("mat_req").Rows(i).Item(5).ToString
        Next
        woQty.Text = Format(qt, "0.000")
    End Sub

    ''' <summary>
    ''' Lists rows from SiteToSite whose TransferDate falls between the two date boxes, with both
    ''' sides converted by cdate in the database. Results are sorted by date, then ID.
    ''' </summary>
    Private Sub show1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show1.Click
        st = "select  * from SiteToSite where cdate(TransferDate) between cdate('" & dat1.Text & "') and cdate('" & dat2.Text & "') order by cdate(TransferDate),ID"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        dg1.DataSource = ds1
        r = adp.Fill(ds1, "cha")
        co.Text = r
        dg1.DataSource = ds1
        dg1.DataMember = "cha"
        dg1.Columns(0).Width = 50
    End Sub 
    ''' <summary>
    ''' Updates a master row by deleting it and reinserting it with the same ID inside one
    ''' transaction, so a failed insert rolls back the delete. Item rows are untouched. The user
    ''' stamp and entry date are refreshed to the current user and today.
    ''' </summary>
    Private Sub tranUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tranUpdate.Click

        If cNo.Text = "" Or loc1.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Dim tr As OleDb.OleDbTransaction = Nothing
        Try
            st = "select * from CommoLocation where Location=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", loc1.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid 'From Site Name'. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' BeginTransaction needs an open connection. While the transaction is pending, every
            ' command on cn must have its Transaction property set, or OleDb refuses to execute
            ' it.
            tr = cn.BeginTransaction()
            st = "delete from SiteToSiteMaster where ID=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tr
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            r = cmd.ExecuteNonQuery()
            ' When no row was deleted, the transaction is neither committed nor rolled back here;
            ' closing the connection in Finally ends it without keeping any change.
            If r <> 0 Then
                st = "insert into SiteToSiteMaster values(?,?,?,?,?,?,'','n',?,?,'','')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Transaction = tr
                cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
                cmd.Parameters.AddWithValue("?", cdat.Text)
                cmd.Parameters.AddWithValue("?", loc1.Text)
                cmd.Parameters.AddWithValue("?", RefNo.Text)
                cmd.Parameters.AddWithValue("?", Tru1.Text)
                cmd.Parameters.AddWithValue("?", tranRem.Text)
                cmd.Parameters.AddWithValue("?", uuid & "[" & uuname & "]")
                cmd.Parameters.AddWithValue("?", CStr(Now.Date))
                cmd.ExecuteNonQuery()
                tr.Commit()
                ' Clearing tr after Commit keeps the Catch from calling Rollback on a transaction
                ' that has already completed.
                tr = Nothing
                MsgBox(" Successfully Update.")
            Else
                MsgBox(" Invalid Transfer No.")
            End If
        Catch ex As Exception
            If tr IsNot Nothing Then tr.Rollback()
            MsgBox("Transaction Already Exist. Improper Data." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub dp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Copies dg1's headers and cell text into a new Excel workbook through COM automation. It
    ''' saves the workbook as report.xls in the current directory, releases the COM objects and
    ''' opens the file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim Excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim WB As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim WS As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim missing As Object = System.Reflection.Missing.Value
            Excel = New Microsoft.Office.Interop.Excel.ApplicationClass
            WB = Excel.Workbooks.Add(missing)
            ' The sheet is looked up by the name "sheet1" in the newly added workbook.
            WS = WB.Sheets("sheet1")
            Dim i, j As Integer
            For i = 0 To dg1.ColumnCount - 1
                WS.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next i

            ' The loop stops one short of RowCount, leaving out the grid's last row, the same row
            ' dg1_CellDoubleClick rejects as a selection.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as literal text. It is
                    ' applied to columns whose header contains "dat" or "code", such as
                    ' "TransferDate", so dates and codes are not reinterpreted. A header
                    ' containing both words simply writes the same prefixed value twice.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") = True Then
                        WS.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    Else
                        WS.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                    End If
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") = True Then
                        WS.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    End If
                Next j
            Next

            WS.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare file name against the process's current directory, and
            ' Process.Start opens that same path.
            WS.SaveAs(Path.GetFullPath("report.xls"))
            WB.Close()
            Excel.Quit()

            ' Quit runs before the releases; the workbook was closed first so Excel has nothing
            ' left open.
            releaseObject(Excel)
            releaseObject(WB)
            releaseObject(WS)
            Excel = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in double quotes so that a directory containing spaces reaches
            ' excel.exe as a single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            MsgBox(ex.ToString)
            ' DisplayAlerts is turned off so that Quit does not stop on a save prompt for the
            ' unsaved workbook left behind by the failure.
            If Excel IsNot Nothing Then
                Excel.DisplayAlerts = False
                Excel.Quit()
                releaseObject(WS)
                releaseObject(WB)
                releaseObject(Excel)
            End If
        End Try
    End Sub

    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            Else
                MsgBox("Invalid Commodity.")
            End If
        Catch ex As Exception
            MsgBox("Opening Balance not set.")
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes the proposed ID from the database without clearing any other field.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        NextID()
    End Sub
    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
    ''' <summary>
    ''' Runs an arbitrary query into dg1 under the table name "chal" and writes the row count into
    ''' co. The parameter st shadows the shared variable of the same name.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try
            Dim ds1 As DataSet = New DataSet
            ' Binding to the empty DataSet first clears dg1, so when nothing is found the grid
            ' shows no rows instead of the previous results.
            dg1.DataSource = ds1
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "chal")
            If r <> 0 Then
                dg1.DataSource = ds1
                dg1.DataMember = "chal"
                co.Text = r
            Else
                MsgBox("No Data Found.")
            End If
        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The WHERE join returns one row per item, so a master row with no items does not appear.
    ''' </summary>
    Private Sub allM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allM.Click
        st = "select m.*,Commodity,Unit,Qty,ItemRem,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.Id=i.Id order by m.Id"
        showMaster(st)
    End Sub

    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        ' Same join limited to the date range, with the date-box text converted by cdate in the
        ' database.
        st = "select m.*,Commodity,Unit,Qty,ItemRem,FromSite from SiteToSiteMaster m, SiteToSiteItem i  where cdate(TransferDate) between cdate('" & dat1.Text & "') and cdate('" & dat2.Text & "') and m.Id=i.Id order by m.Id"
        showMaster(st)
    End Sub

    Private Sub sitebase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sitebase.Click
        If loc3.Text = "" Then
            MsgBox("Site Name not Selected.")
            Exit Sub
        End If
        ' Each single quote in the site name is doubled so the name stays inside the SQL literal;
        ' "Dept's Yard" is sent as 'Dept''s Yard'. A row matches on either FromSite or ToSite.
        st = "select m.*,Commodity,Unit,Qty,ItemRem,FromSite from SiteToSiteMaster m, SiteToSiteItem i  where cdate(TransferDate) between cdate('" & dat1.Text & "') and cdate('" & dat2.Text & "') and (FromSite='" & loc3.Text.Replace("'", "''") & "' or ToSite='" & loc3.Text.Replace("'", "''") & "')  and m.Id=i.Id order by m.Id"
        showMaster(st)
    End Sub 
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If poItem.Text = "" Then
            MsgBox("Item not Selected.")
            Exit Sub
        End If
        ' The commodity name gets the same quote doubling before it is placed in the filter.
        st = "select m.*,Commodity,Unit,Qty,ItemRem,FromSite from SiteToSiteMaster m, SiteToSiteItem i  where cdate(TransferDate) between cdate('" & dat1.Text & "') and cdate('" & dat2.Text & "') and  Commodity='" & poItem.Text.Replace("'", "''") & "' and m.Id=i.Id order by m.Id"
        showMaster(st)
    End Sub
    ''' <summary>
    ''' Fills SiteToSitePrint with the joined master and item rows for the current ID. It sets the
    ''' shared Module1.Type and stPrint values and then shows RepotPRINT.
    ''' </summary>
    Private Sub printItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printItem.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Emptying the table first means it holds only the rows of the transfer being printed.
            st = "delete from SiteToSitePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' INSERT ... SELECT maps columns by position, so this select list has to line up with
            ' SiteToSitePrint's column order.
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where m.Id=? AND m.Id=i.Id"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            Module1.Type = "transfer"
            st = "select  * from SiteToSitePrint where ID=" & CInt(cNo.Text)
            stPrint = st
            Dim show As New RepotPRINT
            show.Show()

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one item row entered by hand. The commodity and destination must exist in
    ''' CommoLocation, and the destination must differ from the source location. After the insert,
    ''' the item grid is refreshed.
    ''' </summary>
    Private Sub btnsaveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnsaveItem.Click
        Try
            ' Only the exact text "0" counts as an empty quantity here; that is the value
            ' new_inv_Click writes.
            If cNo.Text = "" Or cnam1.Text.Trim = "" Or qty1.Text.Trim = "0" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            st = "select * from CommoLocation where Location=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", loc2.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid 'To Site Name'. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            ' Source and destination are compared as plain text after both have been validated.
            If loc2.Text = loc1.Text Then
                MsgBox("'From Site Name' and  'To Site Name' are same.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Values go in this order: ID, commodity, unit, quantity, remark, destination, GRN.
            ' btnsave_Click_1 uses the same order.
            st = "insert into SiteToSiteItem values (?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.Parameters.AddWithValue("?", uni1.Text)
            cmd.Parameters.AddWithValue("?", CDbl(qty1.Text))
            cmd.Parameters.AddWithValue("?", Rem1.Text)
            cmd.Parameters.AddWithValue("?", loc2.Text)
            ' A blank GRN is stored as 0, and "104" is stored as 104. dele_item_Click matches on
            ' the same numeric value.
            cmd.Parameters.AddWithValue("?", CDbl(IIf(grnNo.Text.Trim = "", 0, grnNo.Text)))
            cmd.ExecuteNonQuery()
            st = "select * from SiteToSiteItem where Id=" & CInt(cNo.Text)
            dispItem(st)
            cnam1.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the item rows that match the commodity, GRN and ID currently in the entry fields,
    ''' normally filled by double-clicking a row in dg1. Any answer other than Yes, including
    ''' Cancel, leaves the data unchanged, and No is the default button.
    ''' </summary>
    Private Sub dele_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele_item.Click
        If System.Windows.Forms.MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The connection is opened before this check, but Finally still closes it when the
            ' method exits early.
            If cNo.Text = "" Or loc1.Text.Trim = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If

            st = "delete from  SiteToSiteItem where Commodity=? and GRNno=? and Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            ' A blank GRN box makes CDbl throw, which is reported as improper data; rows saved
            ' with a blank GRN are stored as 0 and need 0 here to match.
            cmd.Parameters.AddWithValue("?", CDbl(grnNo.Text))
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "select Id,GRNno,Commodity,Unit,ToLocation,Qty,ItemRem from SiteToSiteItem where Id=" & CInt(cNo.Text)
            dispItem(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the selected commodity in CommoLocation and copies the column at index 4 of the
    ''' first matching row into uni1.
    ''' </summary>
    Private Sub cnam1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged
        Try
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam1.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            Else
                MsgBox("Invalid Commodity.")
            End If
        Catch ex As Exception
            MsgBox("Opening Balance not set.")
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.Click

    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Ensures a Photo folder exists under the application's startup path, then opens
    ''' SetDocumentTrans with bno set to the current transfer ID.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If cNo.Text.Trim = "" Then MsgBox(" Empty Field Data.") : Exit Sub
        If cNo.Text <> "" Then
            If Not Directory.Exists(Application.StartupPath + "\Photo") Then Directory.CreateDirectory(Application.StartupPath + "\Photo")
            Dim showD As New SetDocumentTrans
            showD.bno = cNo.Text
            showD.Show()
        Else
            MsgBox("Transfer Id Not Given.")
        End If
    End Sub


    ''' <summary>
    ''' Copies an item row from dg1 back into the entry fields so it can be reviewed or deleted.
    ''' Header clicks (row -1) and the grid's last row are rejected. The cell indexes assume the
    ''' column order of the item queries used by cNo_SelectedIndexChanged and dele_item_Click.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell") : Exit Sub
            End If

            ' The GRN cell has its own Try, so if its value cannot be assigned, grnNo keeps its
            ' previous text and the other fields are still filled.
            Try
                grnNo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try
          
            cnam1.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            uni1.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            loc2.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            qty1.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            Rem1.Text = dg1.Rows(e.RowIndex).Cells(6).Value
        Catch exception As Exception
            MsgBox(exception.ToString())
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected cell values of dg1 with their total in a Sum_Display window. When every
    ''' cell is selected, it shows only the counts. Any value that does not convert to Double ends
    ''' in the "Invalid Data" message.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim i As Integer
        i = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If i > 0 Then

            System.Windows.Forms.MessageBox.Show("No of cells selected=" & i)
            If dg1.AreAllCellsSelected(True) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & i, "Selected Cells")
            Else
                Try
                    Dim sb As System.Text.StringBuilder
                    sb = New System.Text.StringBuilder
                    Dim m As Double = 0
                    Dim j As Integer
                    For j = 0 To i - 1
                        sb.Append("Item " & j + 1 & " : " & dg1.SelectedCells(j).Value.ToString)
                        m = m + 0 + CDbl(dg1.SelectedCells(j).Value.ToString)
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals as text, and assigning it back to the Double
                    ' converts it again. For example, 1.5 + 2.25 gives "3.75000", which is stored
                    ' as 3.75.
                    m = Format(m, "0.00000")
                    sb.Append("Total:(" & i & ") = " & m)
                    Dim obj As New Sum_Display
                    obj.t1.Text = sb.ToString()
                    obj.Text = "Selected Cells Values."
                    obj.Show()
                    obj.Show()

                Catch
                    MsgBox("Invalid Data.")

                End Try

            End If
        End If
    End Sub

    Private Sub loc3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles loc3.SelectedIndexChanged

    End Sub

    Private Sub Label34_Click(sender As System.Object, e As System.EventArgs) Handles Label34.Click

    End Sub

    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the stock grid for the source location. For each GRN and commodity pair received at
    ''' loc1, it computes the remaining quantity from eight sums and writes pairs with stock above
    ''' zero into Issue_ItemTempTransfer. It then shows that table in dg2 with a checkbox column in
    ''' front and a destination combo column at the end, which btnsave_Click_1 reads.
    ''' </summary>
    Private Sub loc1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles loc1.SelectedIndexChanged
        Try

            If cNo.Text = "" Or loc1.Text.Trim = "" Then
                MsgBox(" Empty Location Data.")
                Exit Sub
            End If

            Try
                dg2.Columns.Remove("checkBoxColumn")
                dg2.Columns.Remove("cb")
                dg2.Columns.Remove("tb")
            Catch ex As Exception

            End Try
            ds1 = New DataSet
            dg2.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The scratch table is emptied first, so dg2 shows only this location's balances.
            st = "delete from Issue_ItemTempTransfer"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' UNION removes duplicates, so each GRN and commodity pair, whether received by
            ' purchase or by an earlier transfer in, is processed once.
            st = "select  GRNno,Commodity from PurchaseItem where Location=? union select GRNno,Commodity from SiteToSiteItem where ToLocation=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", loc1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", loc1.Text)
            Dim ds As DataSet = New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")

            If r1 = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            ' Each pair runs one unit lookup and seven sum queries, all filtered by commodity,
            ' location and numeric GRN.
            For i As Integer = 0 To r1 - 1
                Dim grn As String = ds.Tables("cha").Rows(i).Item(0).ToString



                Dim com As String = ds.Tables("cha").Rows(i).Item(1).ToString
                Dim loc As String = loc1.Text
                Dim uni As String = ""
                '*****************SET ITEM UNIT***********************

                st = "select * from CommoLocation where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                Dim ds5 As DataSet = New DataSet
                Dim r5 As Integer = adp.Fill(ds5, "cha")
                If r5 <> 0 Then
                    uni = ds5.Tables("cha").Rows(0).Item(4).ToString
                End If

                st = "select Sum(Qty) from PurchaseItem  where Commodity=? and Location=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsP As DataSet = New DataSet
                Dim rP As Integer = adp.Fill(dsP, "cha")
                Dim PurQty As Double = 0
                ' Sum over no matching rows returns a single null row whose ToString is empty, so
                ' that component stays 0 instead of failing.
                If dsP.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    PurQty = dsP.Tables("cha").Rows(0).Item(0).ToString
                End If
                '3
                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsR As DataSet = New DataSet
                Dim rR As Integer = adp.Fill(dsR, "cha")
                Dim Retu As Double = 0
                If dsR.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    Retu = dsR.Tables("cha").Rows(0).Item(0).ToString
                End If

                '4
                st = "select Sum(Qty) from Issue_Item  where Commodity=? and Location=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsIssue As DataSet = New DataSet
                Dim rIssue As Integer = adp.Fill(dsIssue, "cha")
                Dim Iss As Double = 0
                If dsIssue.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    Iss = dsIssue.Tables("cha").Rows(0).Item(0).ToString
                End If
                '5
                st = "select Sum(Qty) from Issue_ItemRetu  where Commodity=? and Location=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsIR As DataSet = New DataSet
                Dim rIR As Integer = adp.Fill(dsIR, "cha")
                Dim issR As Double = 0
                If dsIR.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issR = dsIR.Tables("cha").Rows(0).Item(0).ToString
                End If


                '6 
                st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and ToLocation=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsSS As DataSet = New DataSet
                Dim rSS As Integer = adp.Fill(dsSS, "cha")
                Dim stSS As Double = 0
                If dsSS.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    stSS = dsSS.Tables("cha").Rows(0).Item(0).ToString
                End If
                '7
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromLocation=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsSSF As DataSet = New DataSet
                Dim rSSF As Integer = adp.Fill(dsSSF, "cha")
                Dim stSSF As Double = 0
                If dsSSF.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    stSSF = dsSSF.Tables("cha").Rows(0).Item(0).ToString
                End If

                '8
                st = "select Sum(Qty) from Issue_ItemDamage  where Commodity=? and Location=? and GRNno=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                adp.SelectCommand.Parameters.AddWithValue("?", loc)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(grn))
                Dim dsD As DataSet = New DataSet
                Dim rD As Integer = adp.Fill(dsD, "cha")
                Dim dam As Double = 0
                If dsD.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    dam = dsD.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Stock is purchased + issue returns + transfers in − purchase returns − issues −
                ' transfers out − damage, rounded to two decimals. For example, 100 + 5 + 20 − 10
                ' − 40 − 15 − 2 = 58.
                Dim qty As Double = Format((PurQty + issR + stSS - Retu - Iss - stSSF - dam), "0.00")

                ' stPrint is overwritten on every pass, so after the loop it holds the breakdown
                ' of the last pair. It is shown below when no pair had stock above zero.
                stPrint = com & " => Purchase Qty=" & PurQty & ", Issue Qty=" & Iss & ", Damage Qty=" & dam & ", Stock Qty=" & qty
                Try
                    ' Pairs with zero or negative stock are not inserted, so they never reach dg2.
                    If qty > 0 Then
                        ' The twelve parameters are followed by a literal 0 and an empty string.
                        ' Those last two columns become the editable quantity and remark cells in
                        ' dg2.
                        st = "insert into Issue_ItemTempTransfer values(?,?,?,?,?,?,?,?,?,?,?,?,0,'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CDbl(grn))
                        cmd.Parameters.AddWithValue("?", com)
                        cmd.Parameters.AddWithValue("?", uni)
                        cmd.Parameters.AddWithValue("?", loc)
                        cmd.Parameters.AddWithValue("?", PurQty)
                        cmd.Parameters.AddWithValue("?", issR)
                        cmd.Parameters.AddWithValue("?", stSS)
                        cmd.Parameters.AddWithValue("?", Iss)
                        cmd.Parameters.AddWithValue("?", Retu)
                        cmd.Parameters.AddWithValue("?", stSSF)
                        cmd.Parameters.AddWithValue("?", dam)
                        cmd.Parameters.AddWithValue("?", qty)
                        cmd.ExecuteNonQuery()
                    End If

                Catch ex As Exception
                    MsgBox(com & " " & ex.ToString)
                End Try


            Next
            st = "select * from Issue_ItemTempTransfer  order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r1 = adp.Fill(ds, "cha")

            If r1 = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If
            dg2.DataSource = ds
            dg2.DataMember = "cha"
            co2.Text = "No.of Record Found:" & r1
            Dim col As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
            col.HeaderText = "Select"
            col.Width = 60
            col.Name = "checkBoxColumn"
            ' Inserting the checkbox at index 0 shifts every table column right by one. GRN
            ' becomes 1, commodity 2, unit 3, location 4, stock 12, the 0 quantity 13 and the
            ' remark 14; btnsave_Click_1 reads exactly these indexes.
            dg2.Columns.Insert(0, col)
            ' Yellow marks the stock balance, and light green marks the quantity cell that the
            ' user edits.
            dg2.Columns(12).DefaultCellStyle.BackColor = Color.Yellow
            dg2.Columns(13).DefaultCellStyle.BackColor = Color.LightGreen
            dg2.Columns(2).Width = 200
            dg2.Columns(6).Width = 80
            dg2.Columns(7).Width = 80
            dg2.Columns(8).Width = 80
            dg2.Columns(10).Width = 80
            dg2.Columns(11).Width = 80
            dg2.Columns(12).Width = 80
            dg2.Columns(13).Width = 100
            dg2.Columns(14).Width = 80
            ' Freezing column 4 also keeps the columns to its left in place, so selection, GRN,
            ' commodity, unit and location stay visible while scrolling.
            dg2.Columns(4).Frozen = True


            Dim objComboLoc As New DataGridViewComboBoxColumn()
            Dim ds130 As DataSet = New DataSet()
            st = "select distinct Location from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds130, "master_loca")
            For i = 0 To r - 1
                objComboLoc.Items.Add(ds130.Tables("master_loca").Rows(i).Item(0).ToString)
            Next
            ' "NA" is offered alongside the real locations as a choice for the destination.
            objComboLoc.Items.Add("NA")
            objComboLoc.HeaderText = "Transfer to Location"
            objComboLoc.Width = 120
            objComboLoc.Name = "cb"
            ' Appended after the fourteen table columns plus the checkbox, so the combo lands at
            ' index 15, the cell btnsave_Click_1 reads as the destination.
            dg2.Columns.Insert(dg2.ColumnCount, objComboLoc)


        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves each ticked row of dg2 as an item of the current transfer. It then refreshes the item
    ''' grid and rebuilds the stock grid so the new transfers out reduce the balances.
    ''' </summary>
    Private Sub btnsave_Click_1(sender As System.Object, e As System.EventArgs) Handles btnsave.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim row As DataGridViewRow
            Dim j As Integer = cNo.Text
            Dim m As Integer = 0
            Dim saved As Integer
            Dim stO, stO2, GRNno As String
            Dim QtyO, Balance As Double
            Dim PUnit, pRem As String
            For Each row In dg2.Rows
                Try
                    ' Convert.ToBoolean turns a Nothing cell value into False, so rows whose
                    ' checkbox was never touched are skipped.
                    Dim sel As Boolean = Convert.ToBoolean(row.Cells("checkBoxColumn").Value)
                    If Not sel Then Continue For
                    GRNno = IIf(row.Cells(1).Value.ToString = "", 0, row.Cells(1).Value.ToString)
                    stO = IIf(row.Cells(2).Value.ToString = "", "", row.Cells(2).Value.ToString)
                    stO2 = IIf(row.Cells(3).Value.ToString = "", "", row.Cells(3).Value.ToString)
                    PUnit = IIf(row.Cells(4).Value.ToString = "", "", row.Cells(4).Value.ToString)
                    ' The stock balance from cell 12 and the requested quantity from cell 13 are
                    ' converted from text, with blank text treated as 0.
                    Balance = IIf(row.Cells(12).Value.ToString = "", 0, row.Cells(12).Value.ToString)
                    QtyO = IIf(row.Cells(13).Value.ToString = "", 0, row.Cells(13).Value.ToString)
                    pRem = IIf(row.Cells(14).Value.ToString = "", "", row.Cells(14).Value.ToString)
                    Dim pRem1 As String = ""
                    ' An unset combo cell has a Nothing value, so ToString throws here. The Catch
                    ' uses that to report a missing destination and skip the row.
                    Try
                        pRem1 = IIf(row.Cells(15).Value.ToString = "", "", row.Cells(15).Value.ToString)
                    Catch ex As Exception
                        MsgBox(stO & " 'Transfer-to-Location' Not Given.") : Continue For
                    End Try

                    ' A row is rejected when its quantity is 0 or less, or above the balance. With
                    ' a balance of 58, a quantity of 60 or 0 is refused, while 20 is saved.
                    If QtyO <= 0 Or QtyO > Balance Then MsgBox(stO & " quantity Higher than Balance or Zero") : Continue For
                    st = "insert into SiteToSiteItem values(?,?,?,?,?,?,?)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    ' Same column order as btnsaveItem_Click: ID, commodity, unit, quantity,
                    ' remark, destination, GRN.
                    cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
                    cmd.Parameters.AddWithValue("?", stO)
                    cmd.Parameters.AddWithValue("?", stO2)
                    cmd.Parameters.AddWithValue("?", QtyO)
                    cmd.Parameters.AddWithValue("?", pRem)
                    cmd.Parameters.AddWithValue("?", pRem1)
                    cmd.Parameters.AddWithValue("?", CDbl(GRNno))
                    saved = cmd.ExecuteNonQuery()
                    If saved <> 0 Then j = j + 1
                    ' m counts the rows whose insert ran without an exception, and that count is
                    ' the figure reported below.
                    m = m + 1
                Catch ex As Exception
                    MsgBox(stO & " " & ex.ToString)
                End Try
            Next
            MsgBox("No.of Rows Saved=" & m)
            st = "select Id,GRNno,Commodity,Unit,ToLocation,Qty,ItemRem from SiteToSiteItem where Id=" & CInt(cNo.Text)
            dispItem(st)
            ' Re-running the location handler recomputes balances, so the quantities just saved
            ' show up as transfers out. It closes cn itself, and the later Close here is harmless.
            loc1_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()

        End Try
    End Sub

    Private Sub loc2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles loc2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each click refills the reference drop-down with the distinct reference numbers already used
    ''' on saved transfers.
    ''' </summary>
    Private Sub RefNo_Click(sender As Object, e As EventArgs) Handles RefNo.Click
        st = "select Distinct RefNo from SiteToSiteMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        RefNo.Items.Clear()
        For i = 0 To r - 1
            RefNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub RefNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RefNo.SelectedIndexChanged

    End Sub
End Class
