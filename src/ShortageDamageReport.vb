' Produces damage reports from the Issue_MasterDamage and Issue_ItemDamage tables and lets the
' user browse single damage entries. The monthly report, run on form load, and the reports from
' the Period and itemBase buttons follow one order: empty the Issue_PrintDamage staging table,
' insert the joined master and item rows for the chosen dates, stamp labels, then price each row
' from its matching PurchaseItem line. Every query goes through the shared connection cn and the
' shared adapter, command and dataset variables, so each step overwrites what the previous one
' left in them. The cno list, its up and down buttons and disp show one entry's items in dg1,
' which the Excel export and the cell sum then read.
Imports System
Imports System.Data
Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms

Public Class ShortageDamageReport
	''' <summary>
	''' i is a field and serves as the loop counter of the For loops in Issue_Load,
	''' monthlyDamReport, cno_Click, disp, new_inv_Click and filter, so a loop body must not call
	''' another of these methods.
	''' </summary>
	Dim pid,qt, ur, r, pp3,i As Int32
    Dim par As String
    ''' <summary>
    ''' st holds whatever SQL text is about to run and is overwritten at nearly every step. ss keeps
    ''' the highest existing Damage_Id read by new_inv_Click.
    ''' </summary>
    Dim m_t, rema, st, ss, qtyModify As String
	Dim dd1 As DataSet
    ''' <summary>
    ''' lds is the dataset behind the id list that cno_Click rebuilds.
    ''' </summary>
    Dim lds As DataSet

    ''' <summary>
    ''' Loads the first Settings row into the shared settings values, runs the monthly damage report
    ''' if it is due, then fills poItem for the filter buttons.
    ''' </summary>
    Private Sub Issue_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        st = "select * from Settings"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        ' When Settings is empty, the shared values keep whatever they held, and monthlyDamReport
        ' compares against that LastDamRepoPeriod.
        If r <> 0 Then
            CashPurLimit = ds.Tables("cha").Rows(0).Item(1).ToString
            LastPurRepoPeriod = ds.Tables("cha").Rows(0).Item(2).ToString
            Email=ds.Tables("cha").Rows(0).Item(3).ToString
            LastIssRepoPeriod=ds.Tables("cha").Rows(0).Item(4).ToString
            LastDamRepoPeriod=ds.Tables("cha").Rows(0).Item(5).ToString
        End If

        ' This runs before the commodity list is built, and it closes cn in its own Finally, so
        ' the queries below start on a closed connection. Fill opens the connection for its own
        ' call and closes it again.
        monthlyDamReport()
        Try
            st = "select  distinct Commodity from Issue_ItemDamage"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds7 As DataSet
            ds7 = New DataSet
            Dim r7 As Integer
            r7 = adp.Fill(ds7, "cha")
            poItem.Items.Clear()
            ' "NA" is the first choice. Period_Click and itemBase_Click treat "NA" or an empty
            ' text as no commodity filter.
            poItem.Items.Add("NA")
            For i = 0 To r7 - 1
                poItem.Items.Add(ds7.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' Exit Sub inside the Try still runs the Finally, so cn is closed on both the normal
            ' and the error path.
            Exit Sub
        Catch ex As Exception
            MsgBox(" Initial Entry." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the previous calendar month as a "dd-MM-yyyy" range and, unless Settings already
    ''' records that range, stages, prices and exports it as a PDF.
    ''' </summary>
    Public Sub monthlyDamReport()
        Dim y1, m1, dys As Integer
        y1 = Format(Now.Date.Year, "0000")
        m1 = Format(Now.Date.Month, "00")
        ' January rolls back to month 12 of the previous year. Any other month just drops by one,
        ' so a run in month 7 reports month 6 of the same year.
        If m1 = 1 Then
            m1 = 12
            y1 = y1 - 1
        Else
            m1 = m1 - 1
        End If
        ' dys is the last day of that month: 31 for the listed months, 30 for the rest, and for
        ' month 2 it is 29 when the year divides by 4, else 28.
        If m1 = 1 Or m1 = 3 Or m1 = 5 Or m1 = 7 Or m1 = 8 Or m1 = 10 Or m1 = 12 Then
            dys = 31
        ElseIf m1 = 2 Then
            If y1 Mod 4 = 0 Then
                dys = 29
            Else
                dys = 28
            End If
        Else
            dys = 30
        End If
        Dim pd1, pd2, pt As String

        ' pd1 is the first day of the month and pd2 the last, both as day-month-year with zero
        ' padding. pt joins them with " To ", which is the exact text kept in
        ' Settings.LastDamRepoPeriod.
        pd1 = "01" + "-" + Format(m1, "00") + "-" + Format(y1, "0000")
        pd2 = Format(dys, "00") + "-" + Format(m1, "00") + "-" + Format(y1, "0000")
        pt = pd1 + " " + "To" + " " + pd2

        ' When pt equals the stored period, the report for that month exists already and nothing
        ' runs.
        If LastDamRepoPeriod = pt Then
        Else
            ' The new period is saved only after the PDF is written, so a failed report is tried
            ' again on the next load.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i " & _
            "where cdate(Damage_Date)  between cdate('" & pd1 & "') and cdate('" & pd2 & "') and m.Damage_Id=i.Damage_Id order by cdate(Damage_Date)"

            ' Joins each damage master row with its item rows for the month on Damage_Id, sorted
            ' by commodity and then by date. The item columns follow m.*, and later steps read
            ' them by position.
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i " & _
            "where cdate(Damage_Date) between cdate('" & pd1 & "') and cdate('" & pd2 & "') and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
            ' stc1 keeps the insert text, because st is reused for the delete that must run first.
            Dim stc1 As String
            stc1 = st
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The staging table is emptied before the insert, so rows from an earlier report
                ' never mix into this one.
                st = "delete from Issue_printDamage"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = stc1
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' Every staged row gets the period text in Note1 and the title "Damage Report" in
                ' ApprovedDate for the printed report.
                st = "update Issue_printDamage set Note1='Period::" + pd1 + " To " + pd2 + "',ApprovedDate='Damage Report'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                Dim itmP, remarkP, orgP, iQty, lck As String
                Dim jMax As Integer
                Dim price, amt, unitPrice, disc, z1 As Double
                Dim dis As Single
                st = "select * from Issue_printDamage order by Damage_Id"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                Dim depoQty, iQty2 As Double
                amt = 0
                ' Reads column 0 as Damage_Id, 12 as Commodity, 14 as Qty and 17 as GRNno. These
                ' are the same three keys the update below matches on, so each staged row is
                ' priced from its own purchase line.
                For i = 0 To r - 1
                    remarkP = ds1.Tables("cha").Rows(i).Item(0).ToString
                    itmP = ds1.Tables("cha").Rows(i).Item(12).ToString
                    iQty = ds1.Tables("cha").Rows(i).Item(14).ToString
                    orgP = ds1.Tables("cha").Rows(i).Item(17).ToString
                    ' The commodity's single quotes are doubled so the name stays inside the SQL
                    ' string literal. GRNno is placed without quotes, as a number.
                    st = "select *  from PurchaseItem  where GRNno=" + orgP + " and Commodity='" + itmP.Replace("'", "''") + "'"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    jMax = adp.Fill(dsDepo, "cha")
                    ' A staged row with no PurchaseItem line for its GRN and commodity is left
                    ' unpriced.
                    If jMax = 0 Then
                    Else

                        ' Only the first matching PurchaseItem row is used if several match.
                        lck = dsDepo.Tables("cha").Rows(0).Item(0).ToString
                        iQty2 = CDbl(dsDepo.Tables("cha").Rows(0).Item(4).ToString)
                        depoQty = CDbl(dsDepo.Tables("cha").Rows(0).Item(5).ToString)
                        price = dsDepo.Tables("cha").Rows(0).Item(10).ToString
                        ' amt scales the purchase line's column 10 total to the damaged quantity:
                        ' price 500 for 10 bought and 2 damaged gives 500 / 10 * 2 = 100.00.
                        amt = Format((price / iQty2 * iQty), "0.00")
                        ' unitPrice is column 5 of the purchase line times the damaged quantity:
                        ' 40 * 2 gives 80.00.
                        unitPrice = Format(depoQty * iQty, "0.00")
                        ' Subtracting 0.0 turns the first text into a number, so the following +
                        ' adds column 13 numerically instead of joining the two strings; 5 and 0
                        ' give 5.
                        dis = dsDepo.Tables("cha").Rows(0).Item(7).ToString - 0.0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString
                        ' The percentage applies to unitPrice: 5 * 80 / 100 = 4.
                        disc = dis * unitPrice / 100.0
                        ' With the numbers above, z1 = 80 + 4 - 100 = -16.00.
                        z1 = Format(unitPrice + disc - amt, "0.00")
                        ' The computed values are written back as text into existing staging
                        ' columns: unitPrice in RefNo, the percentage amount in Vehicle, z1 in
                        ' Remark, purchase column 0 in Lock, amt in ApprovedBy and purchase column
                        ' 5 in ItemRem.
                        st = "update Issue_printDamage set RefNo='" + Format(Val(unitPrice), "0.00") + "',Vehicle='" + Format(Val(disc), "0.00") + "',Remark='" & z1 & "',Lock='" + lck.Replace("'", "''") + "',ApprovedBy='" & amt & "',ItemRem='" + Format(depoQty, "0.00") + "' where Damage_Id=" + remarkP + " and Commodity='" + itmP.Replace("'", "''") + "' and GRNno=" + orgP

                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If
                Next
                ' Reloads the priced rows in Damage_Id and date order as the data source of the
                ' ShortageALLprint report.
                st = "select * from Issue_printDamage order by Damage_Id,cdate(Damage_Date)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt1 As New ShortageALLprint
                rpt1.SetDataSource(pds.Tables("INV")) ' Fill report with Data.
                'Pdf Files
                Try
                    Dim CrDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
                    Dim CrFormatTypeOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
                    ' The file name carries pd1, so each month's report is written to its own PDF.
                    CrDiskFileDestinationOptions.DiskFileName = "D:\NBC-DamageReport-" + pd1 + ".pdf"
                    Dim CrExportOptions As CrystalDecisions.Shared.ExportOptions
                    With rpt1
                        CrExportOptions = .ExportOptions
                        With CrExportOptions
                            .ExportDestinationType = CrystalDecisions.[Shared].ExportDestinationType.DiskFile
                            .ExportFormatType = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
                            .DestinationOptions = CrDiskFileDestinationOptions
                            .FormatOptions = CrFormatTypeOptions
                        End With
                        .Export()
                    End With
                    st = "update Settings set LastDamRepoPeriod='" & pt & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    LastDamRepoPeriod = pt
                Catch ex As Exception
                    MsgBox(" PDF Export Error " + ex.ToString)
                End Try
            Catch ex As Exception
                MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
            Finally
                cn.Close()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the cno list from every Damage_Id each time the box is clicked, so new entries
    ''' appear without reopening the form.
    ''' </summary>
    Private Sub cno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.Click
        lds = New DataSet
        st = "select * from issue_MasterDamage order by Damage_Id"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.Fill(lds, "Issue_Master")
        cno.Items.Clear()
        For i = 0 To lds.Tables("issue_Master").Rows.Count - 1
            cno.Items.Add(lds.Tables("issue_Master").Rows(i).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' CDbl throws on a blank or non-numeric id, and that lands in the Catch with the "Empty Field"
    ''' message.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try
            st = "select * from Issue_MasterDamage where Damage_Id=" & CDbl(cno.Text)
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                ' Columns 1 to 5 of the master row go to the header boxes in column order.
                cdat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString
                sit.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString
                RefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString
                tno.Text = ds.Tables("Issue_Master").Rows(0).Item(4).ToString
                crem.Text = ds.Tables("Issue_Master").Rows(0).Item(5).ToString
            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If
            ' The column list puts Qty at position 5, which is the column disp adds up.
            st = "select Damage_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemDamage where Damage_Id=" & CDbl(cno.Text)
            disp(st)
            
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Binds the given query to dg1, shows the row count, and sums column 5 of every row. Items
    ''' with quantities 2.5 and 1 show "Total Quantity=3.500".
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim dd As New DataSet
        Dim tqty, iqt As Double
        ' Binding an empty dataset first clears the grid before the new rows arrive.
        dg1.DataSource = dd
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(dd, "Purchase_item")
        dg1.DataSource = dd
        dg1.DataMember = "Purchase_Item"
        icount.Text = "No. of Item=" & r
        tqty = 0.0
        iqt = 0.0
        If r <> 0 Then
            For i = 0 To r - 1
                tqty = tqty + dd.Tables("Purchase_item").Rows(i).Item(5)
            Next
        End If
        totq.Text = "Total Quantity=" + Format(tqty, "0.000")
    End Sub
    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps cno to the previous id in the list. The typed text is parsed and rewritten, so "007"
    ''' is looked up as "7".
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim c As Integer
        Dim cp As String
        cp = cno.Text
        If cp = "" Or cno.Items.Count = 0 Then
            Exit Sub
        End If
        Dim cc As Integer
        If Not Integer.TryParse(cp, cc) Then Exit Sub
        c = cno.FindStringExact(cc.ToString)
        ' An index below 1 means the current id is already first, or is not in the list, so the
        ' selection stays as it is.
        If c < 1 Then Exit Sub
        c = c - 1
        cno.Text = cno.Items(c)
    End Sub
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim c As Integer = 0
        Dim cp As String
        cp = cno.Text
        Dim cc As Integer
        If cno.Items.Count = 0 Then
            Exit Sub
        End If
        ' An empty number starts at the first item. A number not in the list also lands on the
        ' first, since the search gives -1.
        If cp = "" Then
            c = 0
        Else
            If Not Integer.TryParse(cp, cc) Then Exit Sub
            c = cno.FindStringExact(cc.ToString)
            ' At the last item there is nothing further to move to.
            If c = cno.Items.Count - 1 Then Exit Sub
            c = c + 1
        End If
        cno.Text = cno.Items(c)
    End Sub
    ''' <summary>
    ''' Prepares a new entry: reloads the id list, empties the grid, and proposes the next
    ''' Damage_Id.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            RefNo.Text = "NA"
            tno.Text = ""
            st = "select  Damage_Id from Issue_MasterDamage order by Damage_Id"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0))
            Next
            ds = New DataSet
            dg1.DataSource = ds

            st = "select max(Damage_Id) from Issue_MasterDamage"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            ss = ds.Tables("Issue_Master").Rows(0).Item(0).ToString
            ' MAX over an empty table returns a null that reads as "", so the first entry gets 1.
            ' Otherwise a highest id of 41 proposes 42.
            If ss = "" Then
                cno.Text = 1
            Else
                cno.Text = (CType(ss, Double)) + 1
            End If
            sit.Text = ""
            totq.Text = ""
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub
    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
    ''' <summary>
    ''' Releases one Excel COM reference. The collection in Finally runs whether or not the release
    ''' throws.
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
    ''' Copies dg1 into a new Excel workbook, with headers in row 1 and data from row 2, saves it as
    ''' report.xls in the current directory, then opens that file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim excelApp As Excel.Application = Nothing
        Dim excelBooks As Excel.Workbook = Nothing
        Dim excelSheet As Excel.Worksheet = Nothing
        Try
            Dim misValue As [Object] = System.Reflection.Missing.Value
            excelApp = New Excel.Application
            excelBooks = excelApp.Workbooks.Add(misValue)
            excelSheet = excelBooks.Sheets("sheet1")
            Dim i, j As Integer

            For i = 0 To dg1.ColumnCount - 1
                excelSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            'output columns
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' Cells whose header contains "dat" or "code" get a leading apostrophe, so
                    ' Excel keeps them as text and does not turn them into dates or numbers.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        excelSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    Else
                        excelSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                    End If

                    'Note Same for other Condition
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        excelSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    End If
                Next
            Next
            excelSheet.Cells.EntireColumn.AutoFit()
            excelSheet.SaveAs(IO.Path.GetFullPath("report.xls"), Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
            ' The workbook is closed and Excel quit before the COM references are released, so no
            ' hidden Excel process stays open.
            excelBooks.Close()
            excelApp.Quit()
            releaseObject(excelApp)
            releaseObject(excelBooks)
            releaseObject(excelSheet)
            excelSheet = Nothing
            excelBooks = Nothing
            excelApp = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(" Excel Export Error " + ex.ToString)
            ' On failure, the workbook is closed without saving, and each object that was created
            ' is released.
            If excelBooks IsNot Nothing Then excelBooks.Close(False)
            If excelApp IsNot Nothing Then excelApp.Quit()
            If excelSheet IsNot Nothing Then releaseObject(excelSheet)
            If excelBooks IsNot Nothing Then releaseObject(excelBooks)
            If excelApp IsNot Nothing Then releaseObject(excelApp)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a new SetOpening window without waiting for it to close.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim setforopeningqty As New SetOpening()
        setforopeningqty.Show()
    End Sub

    ''' <summary>
    ''' Binds any query to dg1 under the table name "chal" and shows its row count. Unlike disp, it
    ''' computes no total, and it keeps the empty grid when nothing is found.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try
            Dim dd As New DataSet
            dg1.DataSource = dd
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(dd, "chal")
            If r <> 0 Then
                dg1.DataSource = dd
                dg1.DataMember = "chal"
                icount.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs one of the report queries built by Period_Click or itemBase_Click in the same
    ''' stage-and-price order as monthlyDamReport, then opens the report window.
    ''' </summary>
    Sub filter(ByVal ss As String)
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from Issue_PrintDamage"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = ss
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' uptoFlag is 1 from Period_Click, which labels the report "UpTo" the end date. Any
            ' other value labels it with the dp1 to dp2 range.
            If (uptoFlag = 1) Then
                st = "update Issue_printDamage set Note1='Period:: UpTo " + dp2.Text + "'"
            Else
                st = "update Issue_printDamage set Note1='Period::" + dp1.Text + " To " + dp2.Text + "'"
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update Issue_printDamage set ApprovedDate='Damage Report'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim desc, lck, itm, qty, orgin As String
            Dim jMax As Integer
            Dim depoQty, unitPrice, disc, z1 As Double
            Dim dis As Single
            st = "select * from Issue_printDamage order by Damage_Id"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Uses the same column positions and purchase-line lookup as monthlyDamReport.
            For i = 0 To r - 1
                desc = ds1.Tables("cha").Rows(i).Item(0).ToString
                itm = ds1.Tables("cha").Rows(i).Item(12).ToString
                qty = ds1.Tables("cha").Rows(i).Item(14).ToString
                orgin = ds1.Tables("cha").Rows(i).Item(17).ToString
                st = "select *  from PurchaseItem  where GRNno=" + orgin + " and Commodity='" + itm.Replace("'", "''") + "'"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                jMax = adp.Fill(dsDepo, "cha")
                If jMax = 0 Then
                Else
                    lck = dsDepo.Tables("cha").Rows(0).Item(0).ToString
                    depoQty = dsDepo.Tables("cha").Rows(0).Item(5).ToString
                    ' With column 5 at 40 and a damaged quantity of 2, unitPrice is 80.00.
                    unitPrice = Format(depoQty * qty, "0.00")
                    dis = dsDepo.Tables("cha").Rows(0).Item(7).ToString - 0.0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString
                    disc = dis * unitPrice / 100.0
                    ' Here no purchase total is subtracted. With a 5 percent sum the extra is 4,
                    ' so z1 is 80 + 4 = 84.00.
                    z1 = Format(unitPrice + disc, "0.00")
                    ' Only RefNo, Vehicle, Remark and Lock are set here. ApprovedBy keeps the
                    ' "Damage Report" title, and ItemRem keeps the item remark.
                    st = "update Issue_printDamage set RefNo='" + Format(Val(unitPrice), "0.00") + "',Vehicle='" + Format(Val(disc), "0.00") + "',Remark='" & z1 & "',Lock='" + lck.Replace("'", "''") + "' where Damage_Id=" + desc + " and Commodity='" + itm.Replace("'", "''") + "' and GRNno=" + orgin
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' The shared Type and stPrint values are set before RepotPRINT is created. stPrint
            ' orders the staged rows by commodity and then by date.
            Type = "damageALL"
            st = "select * from Issue_printDamage order by Commodity,cdate(Damage_Date)"
            stPrint = st
            Dim ob As New RepotPRINT
            ob.Show()
            Exit Sub
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stages every damage row dated on or before dp2, limited to the poItem commodity unless that
    ''' box is empty or "NA".
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click ' All Items upto Date
        uptoFlag = 1
        If poItem.Text = "" Or poItem.Text = "NA" Then
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where cdate(Damage_Date) <= cdate('" + dp2.Text + "') and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
        Else
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where Commodity='" + poItem.Text.Replace("'", "''") + "' and cdate(Damage_Date) <= cdate('" + dp2.Text + "') and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
        End If
        filter(st)
    End Sub

    ''' <summary>
    ''' Stages damage rows dated from dp1 through dp2, with the same optional commodity filter as
    ''' Period_Click.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        uptoFlag = 0
        If poItem.Text = "" Or poItem.Text = "NA" Then ' all items
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where cdate(Damage_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
        Else
            st = "insert into Issue_PrintDamage select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterDamage m, Issue_ItemDamage i where Commodity='" + poItem.Text.Replace("'", "''") + "' and cdate(Damage_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.Damage_Id=i.Damage_Id order by Commodity,cdate(Damage_Date)"
        End If
        filter(st)
    End Sub

    ''' <summary>
    ''' Lists and sums the values of the selected dg1 cells in a Sum_Display window. When every cell
    ''' is selected, it only reports the count.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim SelectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If SelectedCellCount > 0 Then
            MessageBox.Show("No of cells selected=" & SelectedCellCount)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & SelectedCellCount, "Selected Cells")
            Else
                Try
                    Dim i As Integer
                    Dim sb As New System.Text.StringBuilder
                    Dim total As Double = 0.0

                    For i = 0 To SelectedCellCount - 1
                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' Adding to 0.0 forces numeric addition. A cell whose text is not a number
                        ' throws, and the Catch shows "Invalid Data.".
                        total += 0.0 + dg1.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals and the text goes back into the Double, so
                    ' cells 2 and 3.5 end as "Total:(2) = 5.5".
                    total = Format(total, "0.00000")
                    sb.Append("Total:" + "(" & SelectedCellCount & ") = " & total)

                    Dim f As New Sum_Display
                    f.t1.Text = sb.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()
                    f.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
End Class
