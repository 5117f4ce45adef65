' Builds transfer and issue reports for a form. On load it refreshes the site, item and
' transfer-ID lists and, at most once per month period, writes the previous month's issue register
' to a PDF. Each report button composes an INSERT…SELECT into a print table (SiteToSitePrint, or
' IssueSiteTemp for the block summary). filter or monthlyIssReport then prices each row against
' PurchaseItem and writes the figures back into that table, after which a report form or Crystal
' export reads it. Every method shares the form-level SQL buffer st, the row count r and the
' connection cn, opening cn when it is closed and closing it in Finally; the grid dg1 can be
' exported cell by cell to Excel.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop 'for excel MS

''' <summary>
''' Form behind the site-to-site transfer reports; the list boxes sit, poItem and cno, the date
''' pickers dp1/dp2 and the grid dg1 drive every query below.
''' </summary>
Public Class SiteToSiteTransferReport
    ''' <summary>
    ''' r receives the row count of the most recent adapter Fill and is reused as a loop bound by
    ''' several methods, so it is only meaningful right after its Fill.
    ''' </summary>
    Dim pid, qt, ur, r As Integer
    ''' <summary>
    ''' i is a form-level loop index shared by the loops in Issue_Load, monthlyIssReport, filter,
    ''' sitebase_Click and tno_Click; none of these loops calls another while running, so the
    ''' sharing does not clash.
    ''' </summary>
    Dim pp3, i As Integer

    ''' <summary>
    ''' st is the shared SQL text buffer; each method overwrites it before building its adapter or
    ''' command, so its value never carries over from one step to the next.
    ''' </summary>
    Dim par, m_t, rema, st, ss, qtyModify As String

    Dim dd1 As DataSet
    Dim lds As DataSet


    ''' <summary>
    ''' Doubles every single quote so a text value can sit inside a quoted SQL literal, for example
    ''' a'b becomes a''b; every Commodity, site and Lock value placed between quotes below goes
    ''' through it.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Loads the Settings row first so that LastIssRepoPeriod holds the stored period before
    ''' monthlyIssReport compares against it. It then fills the three selection lists; an error
    ''' while filling them is shown in a message box and the connection is closed.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select * from Settings"
        adp = New OleDbDataAdapter(st, cn)
        ds = New DataSet
        ' Settings columns are read by position 1 to 5 of the first row; when the table is empty
        ' the globals keep whatever values they already had.
        r = adp.Fill(ds, "cha")
        If r <> 0 Then
            CashPurLimit = ds.Tables("cha").Rows(0).Item(1).ToString()
            LastPurRepoPeriod = ds.Tables("cha").Rows(0).Item(2).ToString()
            Email = ds.Tables("cha").Rows(0).Item(3).ToString()
            LastIssRepoPeriod = ds.Tables("cha").Rows(0).Item(4).ToString()
            LastDamRepoPeriod = ds.Tables("cha").Rows(0).Item(5).ToString()
        End If
        monthlyIssReport()

        Try
            Dim dsList As DataSet
            Dim n As Integer

            st = "select  distinct ToLocation from SiteToSiteItem  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            dsList = New DataSet
            n = adp.Fill(dsList, "cha")
            sit.Items.Clear()
            ' "NA" is added ahead of the real sites; UptoDate_Click and Period_Click treat "NA"
            ' the same as an empty choice, meaning no site filter.
            sit.Items.Add("NA")
            For i = 0 To n - 1
                sit.Items.Add(dsList.Tables("cha").Rows(i).Item(0).ToString())
            Next


            st = "select  distinct Commodity from SiteToSiteItem"
            adp = New OleDbDataAdapter(st, cn)
            dsList = New DataSet
            n = adp.Fill(dsList, "cha")
            poItem.Items.Clear()
            poItem.Items.Add("NA")
            For i = 0 To n - 1
                poItem.Items.Add(dsList.Tables("cha").Rows(i).Item(0).ToString())
            Next


            ' IDs are loaded in ascending order, which the up/down navigation in upMemo_Click and
            ' downMemo_Click relies on when it steps by list index.
            st = "select  ID from SiteToSiteMaster order by ID"
            adp = New OleDbDataAdapter(st, cn)
            dsList = New DataSet
            r = adp.Fill(dsList, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(dsList.Tables("cha").Rows(i).Item(0).ToString())
            Next

        Catch ex As Exception
            MsgBox(" Initial Entry." + ex.ToString)
        Finally
            ' monthlyIssReport also closes cn in its own Finally; closing again here covers the
            ' adapters above, which open and close the connection on their own when it is closed.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works out the previous calendar month and, unless Settings already records that period,
    ''' rebuilds Issue_Print for it. It then prices each row from PurchaseItem and exports the
    ''' IssueALLprint Crystal report to a PDF named after the period start.
    ''' </summary>
    Private Sub monthlyIssReport() 'for monthly issue register 
        Dim dd, mm, yy As Integer
        ' Format returns text, which is converted back to Integer here, so yy and mm end up as
        ' plain numbers.
        yy = Format(Now.Date.Year, "0000")
        mm = (Format(Now.Date.Month, "00"))

        Dim sdate, edate, prd As String
        ' Steps back one month, rolling the year back when the current month is 1: running in
        ' month 1 gives mm = 12 and yy one less, so the period covers all of month 12 of the
        ' previous year.
        If mm = 1 Then
            mm = 12
            yy = yy - 1
        Else
            mm = mm - 1
        End If

        If mm = 1 Or mm = 3 Or mm = 5 Or mm = 7 Or mm = 8 Or mm = 10 Or mm = 12 Then
            dd = 31
        ElseIf mm = 2 Then
            ' February gets 29 days whenever the year is divisible by 4, otherwise 28; the other
            ' months take 31 or 30 from the list above.
            If (yy Mod 4 = 0) Then
                dd = 29
            Else
                dd = 28
            End If
        Else
            dd = 30
        End If
        ' Both bounds use the dd-mm-yyyy form; for mm = 2 in a year divisible by 4, sdate is
        ' 01-02-yyyy, edate is 29-02-yyyy, and prd joins the two with " To ".
        sdate = "01-" + Format(mm, "00") + "-" + Format(yy, "0000")
        edate = Format(dd, "00") + "-" + Format(mm, "00") + "-" + Format(yy, "0000")
        prd = sdate + " To " + edate
        ' prd is compared as text with the stored period, so a report is produced only when the
        ' month period has changed since the last successful export.
        If LastIssRepoPeriod = prd Then
            Exit Sub
        Else
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            Dim ash As String
            st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where cdate(Issue_Date)  between cdate('" + sdate + "') and cdate('" + edate + "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
            ' The insert text is kept in ash because st is reused for the delete that must run
            ' before it.
            ash = st

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If

                ' Issue_Print is emptied before the insert so it holds only this period's rows; if
                ' the insert then failed, the table would stay empty until the next run.
                st = ("delete from Issue_Print")
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = (ash)
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Every row gets the period caption in Note1 and the report title in ApprovedDate,
                ' which the printed report then reads from the table.
                st = "update Issue_print set Note1='Period::" + sdate + " To " + edate + "',ApprovedDate='Issue Report'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select * from Issue_print order by Issue_Id"
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                Dim issueId, VoucherNo, Dep, DepNo, Deponame, Lock, vichle, itemName1, wid, unit1, qty As String
                Dim rate2, amt As Double
                Dim price, price1, costprice, costPrice2, cgst1 As Double
                Dim gst As Single
                Dim altUnit As Double

                'Print
                Dim iCount As Integer = 0
                Dim myReport As IssueALLprint
                ' Rows are read by position 12, 14 and 17. Button6_Click maps m.* onto twelve
                ' named master columns, so these are the Commodity, Qty and GRNno that the insert
                ' appends after them.
                For i = 0 To r - 1
                    issueId = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    itemName1 = ds1.Tables("cha").Rows(i).Item(12).ToString()
                    qty = ds1.Tables("cha").Rows(i).Item(14).ToString()
                    DepNo = ds1.Tables("cha").Rows(i).Item(17).ToString()

                    ' GRNno is placed unquoted, so it is expected to be numeric; the commodity
                    ' name is quoted through SqlStr.
                    st = "select *  from PurchaseItem  where GRNno=" + DepNo + " and Commodity='" + SqlStr(itemName1) + "'"
                    adp = New OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    Dim r1 As Integer = adp.Fill(dsDepo, "cha")
                    ' When no purchase line matches the GRN and commodity, the jump to label 10
                    ' skips pricing, and that print row keeps its original RefNo, Vehicle, Remark
                    ' and other values.
                    If r1 = 0 Then
                        GoTo 10
                    End If
                    Lock = dsDepo.Tables("cha").Rows(0).Item(0).ToString()

                    amt = dsDepo.Tables("cha").Rows(0).Item(4).ToString()
                    rate2 = dsDepo.Tables("cha").Rows(0).Item(5).ToString()
                    cgst1 = dsDepo.Tables("cha").Rows(0).Item(10).ToString()
                    ' Worked case: rate2 = 50 and qty = 4 give price1 = 200; a summed GST rate of
                    ' 18 gives costprice = 36; cgst1 = 10 and amt = 20 give price = 10 / 20 * 4 =
                    ' 2, so costPrice2 = 200 + 36 - 2 = 234.00.
                    price = cgst1 / amt * qty
                    ' Assigning the formatted text back to a Double rounds the value to two
                    ' decimals before it is used further.
                    price = Format(price, "0.00")
                    price1 = rate2 * qty
                    price1 = Format(price1, "0.00")

                    ' The GST rate is the sum of PurchaseItem columns 7 and 13 (the "- 0" leaves
                    ' it unchanged), held as Single.
                    gst = CDbl(dsDepo.Tables("cha").Rows(0).Item(7).ToString()) - 0 + CDbl(dsDepo.Tables("cha").Rows(0).Item(13).ToString())
                    costprice = gst * price1 / 100
                    costPrice2 = Format((price1 + costprice - price), "0.00")

                    ' The computed figures are written into existing text columns of the print
                    ' table: price1 into RefNo, costprice into Vehicle, costPrice2 into Remark and
                    ' price into ApprovedBy. Every row sharing this Issue_Id, Commodity and GRNno
                    ' receives the same values.
                    st = "update Issue_print set RefNo='" + Format(Val(price1), "0.00") + "',Vehicle='" + Format(Val(costprice), "0.00") + "',Remark='" & costPrice2 & "',Lock='" + SqlStr(Lock) + "',ApprovedBy='" & price & "',ItemRem='" + Format(rate2, "0.00") + "' where Issue_Id=" + issueId + " and Commodity='" + SqlStr(itemName1) + "' and GRNno=" + DepNo
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
10:             Next

                ' The table is reread after all updates so the report data source carries the
                ' priced figures.
                st = "select * from Issue_print order by Issue_Id,cdate(Issue_Date)"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")

                myReport = New IssueALLprint()
                myReport.SetDataSource(pds.Tables("INV"))
                ' The Settings period is stored only after the PDF is written, so a failed
                ' report is tried again on the next load.
                Try
                    Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
                    report = myReport
                    Dim diskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
                    Dim format As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
                    ' The file name includes sdate, so each month period writes its own PDF, and a
                    ' retry of the same period overwrites the earlier file.
                    diskOpts.DiskFileName = "D:\NBPL-IssueReport-" + sdate + ".pdf"
                    With report.ExportOptions
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = diskOpts
                        .FormatOptions = format
                    End With
                    report.Export()
                    st = ("update Settings set LastIssRepoPeriod='" + prd + "'")
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    LastIssRepoPeriod = prd
                Catch ex As Exception
                    MsgBox(" PDF Export Error " + ex.ToString)
                End Try

            Catch ex As Exception
                ' Any failure from the delete onward ends the run here without recording the
                ' period, so the next load repeats the whole rebuild.
                MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
            Finally
                cn.Close()
            End Try
        End If

    End Sub

    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.Click

    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub

    Private Sub cno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.Click

    End Sub

    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try
            ' CLng throws on non-numeric text; the Catch below reports it as a selection error,
            ' leaving the fields unchanged.
            st = "select  * from SiteToSiteMaster where ID=" & CLng(cno.Text)
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Transaction.")
                Exit Sub
            Else
                ' Master fields are read by position 1, 2, 3 and 5 of the matching
                ' SiteToSiteMaster row.
                cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString()
                loc1.Text = ds.Tables("cha").Rows(0).Item(2).ToString()
                RefNo.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                crem.Text = ds.Tables("cha").Rows(0).Item(5).ToString
                ' The item lines for the same ID are then shown in the grid through dispItem.
                st = "select Id,GRNno,Commodity,Unit,ToLocation,Qty,ItemRem from SiteToSiteItem where Id=" & CLng(cno.Text)
                dispItem(st)
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs the given query, shows its row count in co and binds the grid to the result table. It
    ''' sets st as a side effect and has no error handling of its own, so callers must catch.
    ''' </summary>
    Sub dispItem(ByVal ss As String)

        Dim ds As New DataSet
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Moves the cno selection to the previous ID in list order. Setting cno.Text there is meant to
    ''' let the selection handler reload the transfer shown.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim pp, pid1 As Integer
        Dim ss As String = cno.Text
        ' An empty box or empty list leaves the selection unchanged.
        If ss = "" Or cno.Items.Count = 0 Then
            Exit Sub
        End If
        ' Only text that parses as an Integer can be looked up; anything else ends the step.
        If Not Integer.TryParse(ss, pid1) Then Exit Sub

        ' TryParse and ToString give the ID in the same form as the list items. The list is in
        ' ascending ID order as loaded.
        pp = cno.Items.IndexOf(pid1.ToString())
        ' IndexOf gives -1 when the ID is not listed and 0 for the first item; both are below 1,
        ' so the selection stays where it is.
        If pp < 1 Then
            Exit Sub
        End If

        pp = pp - 1
        cno.Text = cno.Items.Item(pp)
    End Sub

    ''' <summary>
    ''' Moves the cno selection to the next ID in list order, starting at the first item when the
    ''' box is empty.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim pp As Integer = 0
        Dim pid1 As Integer
        Dim ss As String = cno.Text

        If cno.Items.Count = 0 Then
            Exit Sub
        End If
        If ss = "" Then
            pp = 0
        Else
            If Not Integer.TryParse(ss, pid1) Then Exit Sub
            ' An ID not in the list gives -1 here, so the step below lands on index 0, the first
            ' ID; for example, typing an unknown number then pressing up shows the lowest ID.
            pp = cno.Items.IndexOf(pid1.ToString())
            ' At the last index there is no next item, so nothing changes.
            If pp = cno.Items.Count - 1 Then Exit Sub
            pp = pp + 1
        End If

        cno.Text = cno.Items.Item(pp)
    End Sub

    ''' <summary>
    ''' Clears the reference, vehicle and site fields and binds the grid to an empty DataSet,
    ''' leaving the list contents intact.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            RefNo.Text = ""
            tno.Text = ""
            ds = New DataSet
            dg1.DataSource = ds
            sit.Text = ""
        Catch ex As Exception
            MsgBox(" Empty Field. " + ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Releases a COM reference and forces a collection. Setting obj to Nothing affects only this
    ''' ByVal parameter, so callers still clear their own variables, as exp_excel_Click does with
    ''' ExcelApp.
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
    ''' Writes the grid to report.xls in the current directory, with headers in row 1 and data from
    ''' row 2. It then closes Excel, releases its COM objects and reopens the saved file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i, j As Integer
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim myType As Object = System.Reflection.Missing.Value
            ExcelApp = New Microsoft.Office.Interop.Excel.Application
            Dim Workbk As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add(myType)
            Dim myWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Workbk.Sheets("sheet1")

            'Add table headers going cell by cell.
            For i = 0 To dg1.ColumnCount - 1
                myWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' The loop stops at RowCount - 2, so the grid's last row is not written.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the cell as typed text; columns whose
                    ' header contains "dat" get it so dates are not reinterpreted.
                    If dg1.Columns(j).HeaderText.ToLower().Contains("dat") Then
                        myWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        myWorkSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    ' Columns whose header contains "code" are rewritten with the apostrophe as
                    ' well, even if the date check above already applied.
                    If dg1.Columns(j).HeaderText.ToLower().Contains("code") Then
                        myWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If
                Next
            Next
            'Save the Workbook 
            myWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the process's current directory, so the file
            ' location depends on where the program was started.
            myWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"), myType, myType, myType, myType, myType, myType, myType, myType, myType)

            Workbk.Close(myType, myType, myType)
            ExcelApp.Quit()
            releaseObject(ExcelApp)
            releaseObject(Workbk)
            releaseObject(myWorkSheet)
            ExcelApp = Nothing

            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            ' ExcelApp is still Nothing if the failure happened before Excel started, so the
            ' handler can receive Nothing.
            excelExportFailed(ExcelApp, ex)
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.Click
    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills the grid from the given query and shows "No. of Item=" with the row count. When
    ''' nothing is found it shows a message, and the grid stays bound to the empty DataSet set at
    ''' the start.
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
                co.Text = "No. of Item=" & r
            Else
                MsgBox("No Data Found.")
            End If

        Catch ex As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared back end of the transfer report buttons. It rebuilds SiteToSitePrint from the insert
    ''' passed in ss, stamps the period and title, prices each row exactly as monthlyIssReport does,
    ''' then opens RepotPRINT on the sorted table. The caller must set uptoFlag first, because it
    ''' picks the Note1 caption.
    ''' </summary>
    Sub filter(ByVal ss As String, ByVal ty As String)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The print table is emptied before ss runs, so it only ever holds the current
            ' report's rows.
            st = ("delete from SiteToSitePrint")
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = (ss)
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' uptoFlag = 1 gives an "UpTo dp2" caption; any other value gives the dp1-to-dp2
            ' range.
            If uptoFlag = 1 Then
                st = "update SiteToSiteprint set Note1='Period:: UpTo " + dp2.Text + "'"
            Else
                st = "update SiteToSiteprint set Note1='Period::" + dp1.Text + " To " + dp2.Text + "'"
            End If
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "update SiteToSitePrint set ApprovedDate='Transfer Report'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SiteToSiteprint order by Id"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim ifFlag As Integer = 0

            Dim issueId, VoucherNo, Dep, DepNo, Deponame, Lock, vichle, itemName1, wid, unit1, qty As String
            Dim rate2, amt As Double
            Dim price, price1, costprice, costPrice2, cgst1 As Double
            Dim gst As Single
            Dim altUnit As Double

            'Print

            For i = 0 To r - 1
                ' Positions 12, 14 and 17 are Commodity, Qty and GRNno in the explicit column list
                ' used by Button6_Click and Button1_Click.
                issueId = ds1.Tables("cha").Rows(i).Item(0).ToString()

                itemName1 = ds1.Tables("cha").Rows(i).Item(12).ToString()
                qty = ds1.Tables("cha").Rows(i).Item(14).ToString()
                DepNo = ds1.Tables("cha").Rows(i).Item(17).ToString()

                st = "select *  from PurchaseItem  where GRNno=" + DepNo + " and Commodity='" + SqlStr(itemName1) + "'"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r1 As Integer = adp.Fill(dsDepo, "cha")
                ' Rows with no matching PurchaseItem line are left unpriced, and the loop
                ' continues with the next row.
                If r1 = 0 Then
                    GoTo 10
                End If
                Lock = dsDepo.Tables("cha").Rows(0).Item(0).ToString()
                amt = dsDepo.Tables("cha").Rows(0).Item(4).ToString()
                rate2 = dsDepo.Tables("cha").Rows(0).Item(5).ToString()
                cgst1 = dsDepo.Tables("cha").Rows(0).Item(10).ToString()
                price = cgst1 / amt * qty
                price = Format(price, "0.00")

                price1 = rate2 * qty
                price1 = Format(price1, "0.00")

                gst = CDbl(dsDepo.Tables("cha").Rows(0).Item(7).ToString()) - 0 + CDbl(dsDepo.Tables("cha").Rows(0).Item(13).ToString())
                costprice = gst * price1 / 100

                costPrice2 = Format((price1 + costprice - price), "0.00")
                ' Same column reuse as in monthlyIssReport: rate2 into ItemRem, price1 into RefNo,
                ' costprice into Vehicle, costPrice2 into Remark and price into ApprovedBy, keyed
                ' by Id, Commodity and GRNno.
                st = "update SiteToSiteprint set ItemRem='" + Format(Val(rate2), "0.00") + "',RefNo='" + Format(Val(price1), "0.00") + "',Vehicle='" + Format(Val(costprice), "0.00") + "',Remark='" & costPrice2 & "',Lock='" + SqlStr(Lock) + "',ApprovedBy='" & price & "' where Id=" + issueId + " and Commodity='" + SqlStr(itemName1) + "' and GRNno=" + DepNo

                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

10:         Next

            ' [Type] and stPrint are assigned before RepotPRINT is created and shown, so they are
            ' already set when the form opens.
            [Type] = "issueALLSite"
            st = "select * from SiteToSiteprint order by Id,cdate(TransferDate)"
            stPrint = st
            Dim myrepo As New RepotPRINT
            myrepo.Show()

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            ' Closing here also runs after an exception, so the next button click reopens cn on
            ' demand.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the "up to dp2" transfer query and passes it to filter. The site and item choices
    ''' pick one of four WHERE clauses, and an empty choice or "NA" counts as no filter.
    ''' </summary>
    Private Sub UptoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UptoDate.Click
        uptoFlag = 1
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            ' Case choice: with sit = "NA" and a real item chosen, neither of the first two
            ' branches matches and the item is not blank, so the final Else applies and filters by
            ' Commodity alone.
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where cdate(TransferDate) <= cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        ElseIf (sit.Text = "" Or sit.Text = "NA") = False And (poItem.Text = "" Or poItem.Text = "NA") = False Then
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where Commodity='" + SqlStr(poItem.Text) + "' and ToLocation='" + SqlStr(sit.Text) + "' and cdate(TransferDate) <= cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        ElseIf (poItem.Text = "" Or poItem.Text = "NA") Then
            ' Reached only when a real site is chosen and the item is blank or "NA", so only
            ' ToLocation is filtered.
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where ToLocation='" + SqlStr(sit.Text) + "' and cdate(TransferDate) <= cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        Else
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where Commodity='" + SqlStr(poItem.Text) + "' and cdate(TransferDate) <= cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        End If

        filter(st, sender.Text)

    End Sub
    ''' <summary>
    ''' Same four-way choice as UptoDate_Click, but it bounds TransferDate between dp1 and dp2 and
    ''' sets uptoFlag = 0 so filter writes the range caption.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        uptoFlag = 0
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where cdate(TransferDate)  between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        ElseIf (sit.Text = "" Or sit.Text = "NA") = False And (poItem.Text = "" Or poItem.Text = "NA") = False Then
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where Commodity='" + SqlStr(poItem.Text) + "' and ToLocation='" + SqlStr(sit.Text) + "' and cdate(TransferDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        ElseIf (poItem.Text = "" Or poItem.Text = "NA") Then
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where ToLocation='" + SqlStr(sit.Text) + "' and cdate(TransferDate) between cdate('" + dp1.Text + "') and  cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        Else
            st = "insert into SiteToSitePrint select m.*,Commodity,Unit,Qty,ItemRem,ToLocation,GRNno from SiteToSiteMaster m, SiteToSiteItem i where Commodity='" + SqlStr(poItem.Text) + "' and cdate(TransferDate) between cdate('" + dp1.Text + "') and  cdate('" + dp2.Text + "') and m.ID=i.ID order by cdate(TransferDate)"
        End If

        filter(st, sender.Text)

    End Sub

    ''' <summary>
    ''' Builds the block summary in IssueSiteTemp. It creates one row per distinct commodity-and-GRN
    ''' key issued between dp1 and dp2, then places each issue line's quantity in the BLOCK_n column
    ''' chosen by the master field at position 2, and finally opens RepotPRINT with [Type] "block".
    ''' </summary>
    Private Sub sitebase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sitebase.Click
        uptoFlag = 0
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            Dim com, sql As String
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Errors while clearing the temp table are ignored, so the build continues even when
            ' the delete fails.
            Try
                st = "delete from IssueSiteTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' The key is Commodity and GRNno joined with "_", the same form built in com further
            ' down, so the updates below match these rows.
            st = "select distinct (Commodity&'_'&GRNno) from issue_Item where Issue_Id in(select Issue_Id from issue_Master where cdate(Issue_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')) order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            For i = 0 To r - 1
                com = ds1.Tables("cha").Rows(i).Item(0).ToString()
                sql = "Insert into IssueSiteTemp(Commodity,Period) values('" + SqlStr(com) + "','From " + dp1.Text + " TO " + dp2.Text + "')"
                cmd = New OleDbCommand(sql, cn)
                cmd.ExecuteNonQuery()
            Next

            st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where cdate(Issue_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.Issue_Id=i.Issue_Id  order by cdate(Issue_Date)"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsIssue As New DataSet
            Dim issueCount As Integer = adp.Fill(dsIssue, "cha")
            Dim Msg, u1, c1, u2, b2, DepNo As String
            Dim rate2, gst1, price2 As Single
            Dim rate1 As Single
            Dim price1 As Double

            For i = 0 To issueCount - 1
                Msg = dsIssue.Tables("cha").Rows(i).Item(2).ToString()
                c1 = dsIssue.Tables("cha").Rows(i).Item(12).ToString()
                u1 = dsIssue.Tables("cha").Rows(i).Item(13).ToString()
                b2 = dsIssue.Tables("cha").Rows(i).Item(14).ToString()
                DepNo = dsIssue.Tables("cha").Rows(i).Item(17).ToString()
                com = c1 + "_" + DepNo
                ' Rate and double the GSTRate come from the first PurchaseItem row with this
                ' GRNno. If there is no such row, Rows(0) throws; that ends the loop in the outer
                ' Catch, though the report is still opened afterwards.
                st = "select Rate,GSTRate*2 from PurchaseItem  where GRNno=" + DepNo
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                Dim r2 As Integer = adp.Fill(ds1, "cha")

                rate1 = 0.0
                rate2 = 0.0
                gst1 = 0.0
                price1 = 0
                rate1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                rate2 = ds1.Tables("cha").Rows(0).Item(1).ToString()
                ' Worked case: b2 = 10, rate1 = 5 and rate2 = 18 give gst1 = 10 * 5 * 18 / 100 = 9
                ' and price1 = 50 + 9 = 59.
                gst1 = b2 * rate1 * rate2 / 100
                price1 = b2 * rate1 + gst1
                ' TotalAmt is overwritten rather than added to, so when several issue lines share
                ' a key, the last one processed sets it.
                sql = "update IssueSiteTemp set TotalAmt=" & price1 & " where Commodity='" + SqlStr(com) + "'"
                cmd = New OleDbCommand(sql, cn)
                cmd.ExecuteNonQuery()


                ' The first matching substring decides the column: BLOCK-5 to 8 go to BLOCK_1 to
                ' BLOCK_4 and BLOCK-9 goes to BLOCK_6. Like TotalAmt, each update replaces the
                ' column's earlier value for that key.
                If Msg.Contains("A EXT SITE(BLOCK-5") = True Then
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_1=" + b2 + ",Rate=" & rate1 & ",GSTRate=" & rate2 & " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                ElseIf Msg.Contains("A EXT SITE(BLOCK-6") = True Then
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_2=" + b2 + ",Rate=" & rate1 & ",GSTRate=" & rate2 & " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                ElseIf Msg.Contains("A EXT SITE(BLOCK-7") = True Then
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_3=" + b2 + ",Rate=" & rate1 & ",GSTRate=" & rate2 & " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                ElseIf Msg.Contains("A EXT SITE(BLOCK-8") = True Then
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_4=" + b2 + ",Rate=" & rate1 & ",GSTRate=" & rate2 & " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                ElseIf Msg.Contains("A EXT SITE(BLOCK-9") = True Then
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_6=" + b2 + ",Rate=" & rate1 & ",GSTRate=" & rate2 & " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                Else
                    ' Any other master value lands in BLOCK_5, and this branch leaves Rate and
                    ' GSTRate untouched.
                    sql = "update IssueSiteTemp set Unit='" + SqlStr(u1) + "',BLOCK_5=" + b2 + " where Commodity='" + SqlStr(com) + "'"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception

            ' Every failure in the build ends up here with the same message, whatever its cause.
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try

        ' The report is opened even after a failed build and shows whatever IssueSiteTemp holds at
        ' that point; errors while opening it are ignored.
        [Type] = "block"

        Try
            st = "select * from IssueSiteTemp order by Commodity"
            stPrint = st
            Dim myrepo As New RepotPRINT
            myrepo.Show()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the distinct vehicles from Issue_Master on every click, replacing the earlier list.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from Issue_Master order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()

        For i = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reports issue lines for one item and one project between dp1 and dp2 through filter. "NA"
    ''' passes the empty check here and is matched literally, and uptoFlag keeps its last value, so
    ''' the caption follows whichever report button set it before.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If poItem.Text = "" Or sit.Text = "" Then
            MsgBox("Item/Site not Selected.")
            Exit Sub
        Else
            ' The explicit column list maps the twelve master columns first and then stores the
            ' issue Location in FromLocation, so filter's positional reads (12, 14, 17) still find
            ' Commodity, Qty and GRNno.
            st = "insert into SiteToSitePrint (ID,TransferDate,ToLocation,RefNo,Vehicle,Remark,Note1,Lock,IssuedBy,PreparedDate,ApprovedBy,ApprovedDate,Commodity,Unit,Qty,ItemRem,FromLocation,GRNno) select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where Commodity='" + SqlStr(poItem.Text) + "' and IssueToProject='" + SqlStr(sit.Text) + "' and cdate(Issue_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
            filter(st, sender.Text)
        End If

    End Sub

    ''' <summary>
    ''' Reports returned issue lines (Issue_ItemReturn) dated up to dp2, with uptoFlag = 1 so the
    ''' caption reads "UpTo".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        uptoFlag = 1
        st = "insert into SiteToSitePrint (ID,TransferDate,ToLocation,RefNo,Vehicle,Remark,Note1,Lock,IssuedBy,PreparedDate,ApprovedBy,ApprovedDate,Commodity,Unit,Qty,ItemRem,FromLocation,GRNno) select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_ItemReturn i where cdate(Issue_Date) <= cdate('" + dp2.Text + "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
        filter(st, sender.Text)
    End Sub
    ''' <summary>
    ''' Handler actually wired to exp_excel; same steps as exp_excel_Click, writing the grid to
    ''' report.xls and opening it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i, j As Integer
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim myType As Object = System.Reflection.Missing.Value
            ExcelApp = New Microsoft.Office.Interop.Excel.Application

            Dim Workbk As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add(myType)

            Dim myWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Workbk.Sheets("sheet1")

            'Add table headers going cell by cell.
            For i = 0 To dg1.ColumnCount - 1
                myWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' As above, the last grid row is excluded, and headers containing "dat" or "code" are
            ' written with a leading apostrophe so Excel keeps them as text.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    If dg1.Columns(j).HeaderText.ToLower().Contains("dat") Then
                        myWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        myWorkSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    If dg1.Columns(j).HeaderText.ToLower().Contains("code") Then
                        myWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If
                Next
            Next
            'Save the Workbook 
            myWorkSheet.Cells.EntireColumn.AutoFit()
            myWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"), myType, myType, myType, myType, myType, myType, myType, myType, myType)

            Workbk.Close(myType, myType, myType)
            ExcelApp.Quit()
            releaseObject(ExcelApp)
            releaseObject(Workbk)
            releaseObject(myWorkSheet)
            ExcelApp = Nothing

            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            excelExportFailed(ExcelApp, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Passes the grid to sumSelected whenever dgSum is clicked.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumSelected(dg1)
    End Sub
End Class
