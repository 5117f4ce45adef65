' Browses stored issue records and builds issue reports by staging rows in the Issue_Print table.
' On load the form reads Settings, may write last month's issue report to a PDF through
' monthlyIssReport, and then fills the filter combo boxes. Most report buttons build an
' INSERT…SELECT from the combos and date pickers and pass it to filter. filter empties
' Issue_Print, runs the insert, stamps period and title text, adds amounts from PurchaseItem, and
' opens RepotPRINT through the shared Type and stPrint. The site-wise button stages rows in
' IssueSiteTemp instead, and the cno combo loads one issue and its items into dg1.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class IssueReport
    ''' <summary>
    ''' i is the loop counter for the For loops in every method, and r holds the row count from the
    ''' latest Fill. Both are overwritten freely, so neither keeps a value between calls.
    ''' </summary>
    Dim pid, qt, ur, r, pp3, i As Integer
    ''' <summary>
    ''' st holds the SQL text most recently built. Almost every handler overwrites it before use.
    ''' </summary>
    Dim par, m_t, rema, st, ss, qtyModify As String
    Dim dd1, lds As DataSet


    ''' <summary>
    ''' Settings must be read before monthlyIssReport runs, because that method compares its month
    ''' range with LastIssRepoPeriod. Settings values are read by column position 1 to 5 of the
    ''' first row.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select * from Settings"
        adp = New OleDbDataAdapter(st, cn)
        ds = New DataSet
        ' When Settings has no rows, the globals keep whatever values they already held, and the
        ' run-once check compares against those.
        r = adp.Fill(ds, "cha")
        If r <> 0 Then
            CashPurLimit = ds.Tables("cha").Rows(0).Item(1).ToString()
            LastPurRepoPeriod = ds.Tables("cha").Rows(0).Item(2).ToString()
            Email = ds.Tables("cha").Rows(0).Item(3).ToString()
            LastIssRepoPeriod = ds.Tables("cha").Rows(0).Item(4).ToString()
            LastDamRepoPeriod = ds.Tables("cha").Rows(0).Item(5).ToString()
        End If
        ' monthlyIssReport closes cn in its Finally. The Fill calls below still work because
        ' OleDbDataAdapter.Fill opens a closed connection and closes it again.
        monthlyIssReport()
        Try
            st = "select  distinct IssueToProject from Issue_Master  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim dss As DataSet = New DataSet
            Dim rs As Integer = adp.Fill(dss, "cha")
            sit.Items.Clear()
            ' "NA" is the first entry so the report handlers can treat it, like an empty box, as
            ' "no site filter". poItem gets the same entry below.
            sit.Items.Add("NA")
            For i = 0 To rs - 1
                sit.Items.Add(dss.Tables("cha").Rows(i).Item(0).ToString())
            Next
            st = "select  distinct Commodity from Issue_Item"
            adp = New OleDbDataAdapter(st, cn)
            dss = New DataSet
            rs = adp.Fill(dss, "cha")
            poItem.Items.Clear()
            poItem.Items.Add("NA")
            For i = 0 To rs - 1
                poItem.Items.Add(dss.Tables("cha").Rows(i).Item(0).ToString())
            Next

            ' Issue numbers are listed in ascending order, and upMemo_Click and downMemo_Click
            ' step through them by list position.
            st = "select  Issue_Id from Issue_Master order by Issue_Id"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cno.Items.Clear()
            For i = 0 To r - 1
                cno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString())
            Next
            ' TyNa feeds the location-only report in Button5_Click. It gets no "NA" entry.
            st = "select distinct Location from CommoLocation order by 1"
            adp = New OleDbDataAdapter(st, cn)
            dss = New DataSet
            r = adp.Fill(dss, "cha")
            TyNa.Items.Clear()
            For i = 0 To r - 1
                TyNa.Items.Add(dss.Tables("cha").Rows(i).Item(0).ToString())
            Next
        Catch ex As Exception
            MsgBox(" Initial Entry." & ex.ToString)
        Finally
            ' The connection is left closed so each later handler opens it, or lets Fill open it,
            ' on its own.
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works out the previous calendar month and, unless that month's report is already recorded,
    ''' rebuilds Issue_Print for it and exports it to a PDF. For example, on 15 March 2024 tm1
    ''' becomes 2 and yr1 2024, so the range is 01-02-2024 to 29-02-2024. In January 2025 the month
    ''' wraps to December, giving 01-12-2024 to 31-12-2024.
    ''' </summary>
    Private Sub monthlyIssReport()
        Dim tm As Integer
        ' Format returns text, and assigning it to an Integer converts it back. The zero padding
        ' matters only where the value is formatted again below.
        Dim yr1 As Integer = Format(Now.Date.Year, "0000")
        Dim tm1 As Integer = Format(Now.Date.Month, "00")
        If tm1 = 1 Then
            tm1 = 12
            yr1 = yr1 - 1
        Else
            tm1 = tm1 - 1
        End If
        ' Sets the last day of the month: 31 for these months, 30 for April, June, September and
        ' November.
        If tm1 = 1 Or tm1 = 3 Or tm1 = 5 Or tm1 = 7 Or tm1 = 8 Or tm1 = 10 Or tm1 = 12 Then
            tm = 31
        ElseIf tm1 = 2 Then
            ' February gets 29 days whenever the year divides by 4, for example 2024, and 28
            ' otherwise.
            If yr1 Mod 4 = 0 Then
                tm = 29
            Else
                tm = 28
            End If
        Else
            tm = 30
        End If
        Dim da1 As String = "01" & "-" & Format(tm1, "00") & "-" & Format(yr1, "0000")
        Dim da2 As String = Format(tm, "00") & "-" & Format(tm1, "00") & "-" & Format(yr1, "0000")
        ' ss12 is compared with the stored setting as exact text, so the stored value must use the
        ' same dd-MM-yyyy form and the " To " separator.
        Dim ss12 As String = da1 & " To " & da2
        ' The previous month's range doubles as a run-once marker: when Settings already holds it,
        ' loading skips the rebuild and the PDF. Settings is updated only after the PDF is
        ' written, so a failed report is tried again on the next load.
        If LastIssRepoPeriod = ss12 Then
        Else
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The SELECT places the six item columns after m.*. The later reads of index 12 as
            ' Commodity, 14 as Qty and 17 as GRNno depend on Issue_Master supplying columns 0–11
            ' and on Issue_Print having this same column order.
            st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where cdate(Issue_Date)  between cdate('" & da1 & "') and cdate('" & da2 & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
            Dim ss As String = st
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' Issue_Print is emptied first, so the report holds only this run's rows and not
                ' those left by an earlier report.
                st = "delete from Issue_Print"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = ss
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Every staged row gets the period line in Note1 and the title in ApprovedDate,
                ' and the report layout reads them from there.
                st = "update Issue_print set Note1='Period::" & da1 & " To " & da2 & "',ApprovedDate='Issue Report'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()


                st = "select * from Issue_print order by Issue_Id"
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                Dim GTAmto, Rt, PoRate, ToAmt, MatpackAmt, VatAmt, NetAmt, serTax, FrieAmt, ururu As Double
                Dim siz As Double
                Dim cattno, Qty, btat, GRNcode, Comm As String
                Dim AddAmt As Single
                GTAmto = 0
                For i = 0 To r - 1
                    cattno = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    ' Quotes are doubled because Comm is embedded in string literals in the lookup
                    ' and in the UPDATE below.
                    Comm = ds1.Tables("cha").Rows(i).Item(12).ToString().Replace("'", "''")
                    Qty = ds1.Tables("cha").Rows(i).Item(14).ToString()
                    GRNcode = ds1.Tables("cha").Rows(i).Item(17).ToString()

                    ' Only the first PurchaseItem row that matches both GRN and commodity is used.
                    st = "select *  from PurchaseItem  where GRNno=" & GRNcode & " and Commodity='" & Comm & "'"
                    adp = New OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    Dim rDep As Integer = adp.Fill(dsDepo, "cha")
                    ' When no purchase row matches, the staged row keeps the values copied from
                    ' Issue_Master and Issue_Item.
                    If rDep = 0 Then
                    Else
                        btat = dsDepo.Tables("cha").Rows(0).Item(0).ToString().Replace("'", "''")
                        siz = dsDepo.Tables("cha").Rows(0).Item(4).ToString()
                        Rt = dsDepo.Tables("cha").Rows(0).Item(5).ToString()
                        ToAmt = dsDepo.Tables("cha").Rows(0).Item(10).ToString()
                        ' Worked example: with size column 4 = 10, total column 10 = 50 and Qty 4,
                        ' MatpackAmt = 50/10*4 = 20.00. With rate 12.5, PoRate = 50.00. With
                        ' columns 7 and 13 equal to 5 and 13, AddAmt = 18, FrieAmt = 18*50/100 =
                        ' 9, and ururu = 50+9-20 = 39.00.
                        MatpackAmt = Format(ToAmt / siz * Qty, "0.00")
                        PoRate = Format(Rt * Qty, "0.00")
                        ' Subtracting 0 turns the first column's text into a number, so the + that
                        ' follows adds the second column instead of joining the two strings.
                        AddAmt = dsDepo.Tables("cha").Rows(0).Item(7).ToString() - 0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString()
                        FrieAmt = AddAmt * PoRate / 100
                        ururu = Format(PoRate + FrieAmt - MatpackAmt, "0.00")
                        ' The computed amounts are stored in existing text columns: RefNo holds
                        ' the rate times quantity, Vehicle the add-on amount, Remark the net, Lock
                        ' PurchaseItem column 0, ApprovedBy MatpackAmt and ItemRem the rate. The
                        ' report layout must read them from these columns. All staged rows with
                        ' the same issue, commodity and GRN receive the same values.
                        st = "update Issue_print set RefNo='" & Format(Val(PoRate), "0.00") & "',Vehicle='" & Format(Val(FrieAmt), "0.00") & "',Remark='" & ururu & "',Lock='" & btat & "',ApprovedBy='" & MatpackAmt & "',ItemRem='" & Format(Rt, "0.00") & "' where Issue_Id=" & cattno & " and Commodity='" & Comm & "' and GRNno=" & GRNcode & ""

                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If
                Next
                ' The dataset table is named INV, and it is that table that is bound to the
                ' IssueALLprint report.
                st = "select * from Issue_print order by Issue_Id,cdate(Issue_Date)"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rptDoc As ReportDocument
                rptDoc = New IssueALLprint()
                rptDoc.SetDataSource(pds.Tables("INV"))
                Try
                    Dim diskOpts As New DiskFileDestinationOptions()
                    Dim exportOpts As ExportOptions
                    Dim pdfFormatOpts As New PdfRtfWordFormatOptions()
                    ' One file per month, named after the first day of the range. An export error
                    ' is shown, and the form still opens.
                    diskOpts.DiskFileName = "D:\" & "NSPL-IssueReport-" & da1 & ".pdf"
                    ' The disk destination and PDF format are set on the report's own
                    ' ExportOptions, so Export() writes straight to the file without a viewer.
                    exportOpts = rptDoc.ExportOptions
                    With exportOpts
                        .ExportDestinationType = ExportDestinationType.DiskFile
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .DestinationOptions = diskOpts
                        .FormatOptions = pdfFormatOpts
                    End With
                    rptDoc.Export()
                    st = "update Settings set LastIssRepoPeriod='" & ss12 & "'"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' Updating the in-memory value as well makes any later call in this session
                    ' skip the rebuild without re-reading Settings.
                    LastIssRepoPeriod = ss12
                Catch ex As Exception
                    MsgBox(" PDF Export Error " & ex.ToString)
                End Try

            Catch MyEX As Exception
                ' A failure while staging or computing lands here, before any PDF is written, so
                ' Settings keeps the old period and the month is tried again on the next load.
                MsgBox(" Empty Field / Database / Duplicte Value Error " & MyEX.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    Private Sub sit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sit.Click
    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub

    Private Sub cno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.Click
    End Sub

    ''' <summary>
    ''' Loads the chosen issue's header into the text boxes by column position 1 to 5 of
    ''' Issue_Master, then lists its items in the grid through disp.
    ''' </summary>
    Private Sub cno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try

            ' Val turns non-numeric text into 0, so unless an issue numbered 0 exists, the lookup
            ' finds nothing and the "Invalid Issue No." branch runs.
            st = "select * from Issue_Master where Issue_Id=" & Val(cno.Text)
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "Issue_Master")
            If r <> 0 Then
                cdat.Text = ds.Tables("Issue_Master").Rows(0).Item(1).ToString()
                sit.Text = ds.Tables("Issue_Master").Rows(0).Item(2).ToString()
                RefNo.Text = ds.Tables("Issue_Master").Rows(0).Item(3).ToString()
                tno.Text = ds.Tables("Issue_Master").Rows(0).Item(4).ToString()
                crem.Text = ds.Tables("Issue_Master").Rows(0).Item(5).ToString()
            Else
                MsgBox("Invalid Issue No.")
                Exit Sub
            End If
            ' In this column list Qty sits at index 5, which is the column disp totals.
            st = "select Issue_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_Item where Issue_Id=" & Val(cno.Text)
            disp(st)
        Catch MyEX As Exception
            MsgBox(" Empty Field. " & MyEX.ToString)
        Finally

        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Binds any query's result to dg1 and shows the row count. The caller's Catch handles a
    ''' failing query, and the grid is left on the empty set bound first.
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim ds As DataSet
        ds = New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "Purchase_item")
        dg1.DataSource = ds
        ' The DataMember spelling differs in case from the name given to Fill. A DataSet still
        ' finds the table because a table-name lookup falls back to a case-insensitive match when
        ' there is only one candidate.
        dg1.DataMember = "Purchase_Item"
        icount.Text = "No. of Item=" & r
        Dim SQt As Double = 0
        Dim ss1, da1 As Double
        ss1 = 0
        da1 = 0
        If r <> 0 Then
            ' SQt adds up column 5 of every row, which with the cno query is the issued quantity.
            For i = 0 To r - 1
                SQt = SQt + (ds.Tables("Purchase_item").Rows(i).Item(5))
            Next
        End If
    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Close()
    End Sub

    ''' <summary>
    ''' Steps back to the previous issue number in cno. Setting cno.Text to a listed value selects
    ''' it, which fires cno_SelectedIndexChanged and loads that record.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim index As Integer
        Dim st As String = cno.Text
        Dim inno As Integer
        If st = "" Or cno.Items.Count = 0 Then
        Else
            ' Converting to Integer and back normalises text such as "007" to "7" so that it
            ' matches the list entry.
            inno = st
            index = cno.Items.IndexOf(inno.ToString())
            ' An index below 1 means the first item or text not in the list, so nothing changes.
            ' With items 3, 5, 9 and the text 5, the index goes from 1 to 0 and the text becomes
            ' 3.
            If index < 1 Then
                Exit Sub
            Else
                index = index - 1
                cno.Text = cno.Items.Item(index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps forward to the next issue number. An empty box jumps to the first item.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim index As Integer = 0
        Dim st As String = cno.Text
        Dim inno As Integer
        If cno.Items.Count = 0 Then
        Else
            If st = "" Then
                index = 0
            Else
                inno = st
                ' Text not in the list gives -1, which becomes 0 after the increment, so the first
                ' issue is loaded. At the last item the handler returns without changing anything.
                index = cno.Items.IndexOf(inno.ToString())
                If index = cno.Items.Count - 1 Then
                    Exit Sub
                Else
                    index = index + 1
                End If
            End If
            cno.Text = cno.Items.Item(index)
        End If
    End Sub

    ''' <summary>
    ''' Clears the reference, vehicle and site boxes and shows an empty grid. cno, cdat and crem
    ''' keep their values.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try

            RefNo.Text = ""
            tno.Text = ""
            ds = New DataSet
            dg1.DataSource = ds
            sit.Text = ""
        Catch MyEX As Exception
            MsgBox(" Empty Field. " & MyEX.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Releases a COM wrapper from the Excel export. GC.Collect runs in the Finally whether or not
    ''' the release succeeded, so released wrappers are reclaimed promptly.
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

    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim misValue As Object
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            misValue = System.Reflection.Missing.Value
            'Start Excel and get Application object.
            oExcel = New Microsoft.Office.Interop.Excel.ApplicationClass
            oBook = oExcel.Workbooks.Add(misValue)

            'Add table headers going cell by cell.

            oSheet = oBook.Sheets("sheet1")
            Dim x, y As Integer
            For x = 0 To dg1.ColumnCount - 1
                oSheet.Cells(1, x + 1) = dg1.Columns(x).HeaderText
            Next

            'Add table content.
            For x = 0 To dg1.RowCount - 2
                For y = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the value as text. Columns whose
                    ' header contains "dat" or "code" in any case keep their exact form instead of
                    ' being reparsed as dates or numbers.
                    If dg1.Columns(y).HeaderText.ToLower().Contains("dat") Then
                        oSheet.Cells(x + 2, y + 1) = "'" & dg1(y, x).Value.ToString()
                    Else
                        oSheet.Cells(x + 2, y + 1) = dg1(y, x).Value.ToString()
                    End If

                    If dg1.Columns(y).HeaderText.ToLower().Contains("code") Then
                        oSheet.Cells(x + 2, y + 1) = "'" & dg1(y, x).Value.ToString()
                    End If

                Next
            Next

            oSheet.Cells.EntireColumn.AutoFit()
            'Save the Workbook and quit the Excel Application.
            oSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            oBook.Close()
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
            oExcel = Nothing
            MsgBox("You can find the file " & "report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            ' oExcel may still be Nothing here if the failure happened before Excel started.
            excelExportFailed(oExcel, ex)
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles poItem.Click
    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Shows the result of any SELECT in dg1 under the table name "chal". When the result is empty,
    ''' a message appears and the grid stays bound to the empty DataSet set first.
    ''' </summary>
    Sub showMaster(ByVal st As String)
        Try
            Dim ds As DataSet = New DataSet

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


        Catch MyEX As Exception
            MsgBox("Duplicate Issue No. or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & MyEX.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Runs the pipeline shared by most report buttons. ss must be an INSERT…SELECT into
    ''' Issue_Print with the same column order as monthlyIssReport's. ty is the clicked button's
    ''' caption. The method stages the rows, stamps the period and title, adds the same
    ''' purchase-based amounts, and opens RepotPRINT.
    ''' </summary>
    Sub filter(ByVal ss As String, ByVal ty As String)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from Issue_Print"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = ss
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Callers set uptoFlag first: UptoDate_Click and Button1_Click set it to 1 for an
            ' "UpTo dp2" period line, and Period_Click and Button5_Click set it to 0 for a dp1–dp2
            ' range.
            If uptoFlag = 1 Then
                st = "update Issue_print set Note1='Period:: UpTo " & dp2.Text & "'"
            Else
                st = "update Issue_print set Note1='Period::" & dp1.Text & " To " & dp2.Text & "'"
            End If
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Any caption that contains "Return" gives the title "Return Issue Report". Every
            ' other caption gives "Issue Report", stored in PreparedDate.
            If ty.Contains("Return") Then
                st = "update Issue_print set PreparedDate='Return Issue Report'"
            Else
                st = "update Issue_print set PreparedDate='Issue Report'"
            End If

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select * from Issue_print order by Issue_Id"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim GTAmto, Rt, PoRate, ToAmt, MatpackAmt, VatAmt, NetAmt, serTax, FrieAmt, ururu As Double
            Dim siz As Double
            Dim cattno, Qty, btat, GRNcode, Comm As String
            Dim AddAmt As Single
            GTAmto = 0
            For i = 0 To r - 1
                cattno = ds1.Tables("cha").Rows(i).Item(0).ToString()
                Comm = ds1.Tables("cha").Rows(i).Item(12).ToString().Replace("'", "''")
                Qty = ds1.Tables("cha").Rows(i).Item(14).ToString()
                GRNcode = ds1.Tables("cha").Rows(i).Item(17).ToString()

                st = "select *  from PurchaseItem  where GRNno=" & GRNcode & " and Commodity='" & Comm & "'"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rDep As Integer = adp.Fill(dsDepo, "cha")
                If rDep = 0 Then
                Else
                    btat = dsDepo.Tables("cha").Rows(0).Item(0).ToString().Replace("'", "''")
                    siz = dsDepo.Tables("cha").Rows(0).Item(4).ToString()
                    Rt = dsDepo.Tables("cha").Rows(0).Item(5).ToString()
                    ToAmt = dsDepo.Tables("cha").Rows(0).Item(10).ToString()
                    MatpackAmt = Format(ToAmt / siz * Qty, "0.00")
                    PoRate = Format(Rt * Qty, "0.00")
                    AddAmt = dsDepo.Tables("cha").Rows(0).Item(7).ToString() - 0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString()
                    FrieAmt = AddAmt * PoRate / 100
                    ururu = Format(PoRate + FrieAmt - MatpackAmt, "0.00")
                    ' Writes the same column mapping as monthlyIssReport. Here the rate goes
                    ' through Val before formatting.
                    st = "update Issue_print set ItemRem='" & Format(Val(Rt), "0.00") & "',RefNo='" & Format(Val(PoRate), "0.00") & "',Vehicle='" & Format(Val(FrieAmt), "0.00") & "',Remark='" & ururu & "',Lock='" & btat & "',ApprovedBy='" & MatpackAmt & "' where Issue_Id=" & cattno & " and Commodity='" & Comm & "' and GRNno=" & GRNcode & ""

                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Type and stPrint are shared values: RepotPRINT is created right after they are set,
            ' and it receives the final SELECT and the report kind through them.
            Type = "issueALL"
            st = "select * from Issue_print order by Issue_Id,cdate(Issue_Date)"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()
        Catch MyEX As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & MyEX.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reports every issue line dated on or before dp2, optionally narrowed by site, commodity and
    ''' the flat box.
    ''' </summary>
    Private Sub UptoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UptoDate.Click
        uptoFlag = 1
        Dim str As String = ""
        ' Each combo counts as unset when it is empty or "NA". Both unset gives no filter, both
        ' set gives both conditions, an unset item gives the site only, and otherwise the item
        ' only. Every fragment ends in " and " so the date condition can follow.
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            str = ""
        ElseIf sit.Text <> "" And sit.Text <> "NA" And (poItem.Text <> "" And poItem.Text <> "NA") Then
            str = " Commodity='" & poItem.Text.Replace("'", "''") & "' and IssueToProject='" & sit.Text.Replace("'", "''") & "' and "
        ElseIf poItem.Text = "" Or poItem.Text = "NA" Then
            str = " IssueToProject='" & sit.Text.Replace("'", "''") & "' and "
        Else
            str = " Commodity='" & poItem.Text.Replace("'", "''") & "' and "
        End If
        If flat.Text <> "" And flat.Text <> "NA" Then
            ' For example, a site X with the item left as NA and flat F gives " IssueToProject='X'
            ' and  ApprovedDate='F' and ".
            str = str & " ApprovedDate='" & flat.Text.Replace("'", "''") & "' and "
        End If

        st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where " & str & " cdate(Issue_Date) <= cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
        filter(st, sender.Text)
    End Sub

    ''' <summary>
    ''' Builds a site-wise table in IssueSiteTemp for dp1–dp2. It clears the table, inserts one row
    ''' per distinct Commodity_GRNno key with a period label, then fills each key's unit, rate,
    ''' total and per-block quantity from the issue lines. Finally it opens RepotPRINT with Type
    ''' "block".
    ''' </summary>
    Private Sub sitebase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sitebase.Click
        uptoFlag = 0
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Errors from clearing IssueSiteTemp are ignored, so the build continues even if the
            ' delete fails.
            Try
                st = "delete from IssueSiteTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' The & operator joins the two fields inside the query, so a commodity Cement with GRN
            ' 101 becomes the key "Cement_101". The later updates locate rows with this same key.
            st = "select distinct (Commodity&'_'&GRNno) from issue_Item where Issue_Id in(select Issue_Id from issue_Master where cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim sq, comGrn As String
            For i = 0 To r - 1
                comGrn = ds1.Tables("cha").Rows(i).Item(0).ToString().Replace("'", "''")
                sq = "Insert into IssueSiteTemp(Commodity,Period) values('" & comGrn & "','From " & dp1.Text & " TO " & dp2.Text & "')"
                cmd = New OleDbCommand(sq, cn)
                cmd.ExecuteNonQuery()
            Next
            st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id  order by cdate(Issue_Date)"
            adp = New OleDbDataAdapter(st, cn)
            Dim dst As New DataSet
            Dim r1 As Integer = adp.Fill(dst, "cha")
            Dim serway, pooCode, post, lok, unit, dAmt As String
            Dim GSTRate, TaxRate, TotalAmt As Single
            Dim Ammt As Double
            Dim dsRate As DataSet
            For i = 0 To r1 - 1
                ' Column 2 of the joined row is the issue's site, the same field the sit combo
                ' shows. Columns 12, 13, 14 and 17 are Commodity, Unit, Qty and GRNno.
                post = dst.Tables("cha").Rows(i).Item(2).ToString()
                serway = dst.Tables("cha").Rows(i).Item(12).ToString().Replace("'", "''")
                unit = dst.Tables("cha").Rows(i).Item(13).ToString().Replace("'", "''")
                dAmt = dst.Tables("cha").Rows(i).Item(14).ToString()
                pooCode = dst.Tables("cha").Rows(i).Item(17).ToString()
                lok = serway & "_" & pooCode
                ' The lookup matches on GRN only and reads the first row. The variable GSTRate
                ' receives the Rate column, and TaxRate receives GSTRate*2. A GRN without a
                ' PurchaseItem row makes Rows(0) throw, which ends the loop in the Catch below,
                ' and rows already updated keep their values.
                st = "select Rate,GSTRate*2 from PurchaseItem  where GRNno=" & pooCode
                adp = New OleDbDataAdapter(st, cn)
                dsRate = New DataSet
                Dim rDep As Integer = adp.Fill(dsRate, "cha")
                GSTRate = 0
                TaxRate = 0
                TotalAmt = 0
                Ammt = 0
                GSTRate = dsRate.Tables("cha").Rows(0).Item(0).ToString()
                TaxRate = dsRate.Tables("cha").Rows(0).Item(1).ToString()
                ' Worked example: quantity 10, Rate 25 and doubled GST 18 give TotalAmt =
                ' 10*25*18/100 = 45 and Ammt = 250 + 45 = 295.
                TotalAmt = dAmt * GSTRate * TaxRate / 100
                Ammt = dAmt * GSTRate + TotalAmt
                ' Each update sets a value rather than adding to it. When several issue lines
                ' share a key, the one processed last in date order decides TotalAmt and the block
                ' column.
                sq = "update IssueSiteTemp set TotalAmt=" & Ammt & " where Commodity='" & lok & "'"
                cmd = New OleDbCommand(sq, cn)
                cmd.ExecuteNonQuery()
                ' Site text containing BLOCK-5, 6, 7 or 8 fills BLOCK_1 to BLOCK_4, and BLOCK-9
                ' fills BLOCK_6. Any other site fills BLOCK_5, and that branch leaves Rate and
                ' GSTRate untouched.
                If post.Contains("A EXT SITE(BLOCK-5") Then
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_1=" & dAmt & ",Rate=" & GSTRate & ",GSTRate=" & TaxRate & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                ElseIf post.Contains("A EXT SITE(BLOCK-6") Then
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_2=" & dAmt & ",Rate=" & GSTRate & ",GSTRate=" & TaxRate & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                ElseIf post.Contains("A EXT SITE(BLOCK-7") Then
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_3=" & dAmt & ",Rate=" & GSTRate & ",GSTRate=" & TaxRate & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                ElseIf post.Contains("A EXT SITE(BLOCK-8") Then
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_4=" & dAmt & ",Rate=" & GSTRate & ",GSTRate=" & TaxRate & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                ElseIf post.Contains("A EXT SITE(BLOCK-9") Then
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_6=" & dAmt & ",Rate=" & GSTRate & ",GSTRate=" & TaxRate & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                Else
                    sq = "update IssueSiteTemp set Unit='" & unit & "',BLOCK_5=" & dAmt & " where Commodity='" & lok & "'"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                End If

            Next
        Catch ex1 As Exception
            MsgBox("Commodity already present." & ex1.ToString)
        Finally
            cn.Close()
        End Try
        ' This runs after the Finally, so the report window opens even when the build stopped in
        ' the Catch, showing whatever IssueSiteTemp then holds. Errors while opening it are
        ' discarded.
        Type = "block"
        Try
            st = "select * from IssueSiteTemp order by Commodity"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()
        Catch ex2 As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same site, item and flat filters as UptoDate_Click, but over the dp1–dp2 range.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        uptoFlag = 0
        Dim str As String = ""
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            str = ""
        ElseIf sit.Text <> "" And sit.Text <> "NA" And (poItem.Text <> "" And poItem.Text <> "NA") Then
            str = " Commodity='" & poItem.Text.Replace("'", "''") & "' and IssueToProject='" & sit.Text.Replace("'", "''") & "' and "
        ElseIf poItem.Text = "" Or poItem.Text = "NA" Then
            str = " IssueToProject='" & sit.Text.Replace("'", "''") & "' and "
        Else
            str = " Commodity='" & poItem.Text.Replace("'", "''") & "' and "
        End If
        If flat.Text <> "" And flat.Text <> "NA" Then
            str = str & " ApprovedDate='" & flat.Text.Replace("'", "''") & "' and "
        End If

        st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where " & str & "  cdate(Issue_Date)  between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
        filter(st, sender.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle list from Issue_Master on every click, so new entries appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click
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
    ''' Requires both item and site to be non-empty. Unlike Period_Click, "NA" is not treated as "no
    ''' filter" here and is matched as literal text.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If poItem.Text = "" Or sit.Text = "" Then
            MsgBox("Item/Site not Selected.")
            Exit Sub
        End If
        st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where Commodity='" & poItem.Text.Replace("'", "''") & "' and IssueToProject='" & sit.Text.Replace("'", "''") & "' and cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"

        filter(st, sender.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        uptoFlag = 1
        ' Reads return lines from Issue_ItemReturn in place of Issue_Item, up to dp2, with no
        ' combo filters. That table must supply the six selected columns so the staged layout
        ' lines up.
        st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_ItemReturn i where cdate(Issue_Date) <= cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
        filter(st, sender.Text)
    End Sub

    Private Sub cno_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.SystemColorsChanged

    End Sub

    ''' <summary>
    ''' This is the export bound to the exp_excel button, and it writes the grid's current contents
    ''' the same way as exp_excel_Click.
    ''' </summary>
    Private Sub exp_excel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim misValue As Object
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            misValue = System.Reflection.Missing.Value
            'Start Excel and get Application object.
            oExcel = New Microsoft.Office.Interop.Excel.ApplicationClass
            oBook = oExcel.Workbooks.Add(misValue)

            'Add table headers going cell by cell.

            oSheet = oBook.Sheets("sheet1")
            Dim x, y As Integer
            For x = 0 To dg1.ColumnCount - 1
                oSheet.Cells(1, x + 1) = dg1.Columns(x).HeaderText
            Next

            'Add table content.
            For x = 0 To dg1.RowCount - 2
                For y = 0 To dg1.ColumnCount - 1
                    If dg1.Columns(y).HeaderText.ToLower().Contains("dat") Then
                        oSheet.Cells(x + 2, y + 1) = "'" & dg1(y, x).Value.ToString()
                    Else
                        oSheet.Cells(x + 2, y + 1) = dg1(y, x).Value.ToString()
                    End If

                    If dg1.Columns(y).HeaderText.ToLower().Contains("code") Then
                        oSheet.Cells(x + 2, y + 1) = "'" & dg1(y, x).Value.ToString()
                    End If

                Next
            Next

            oSheet.Cells.EntireColumn.AutoFit()
            'Save the Workbook and quit the Excel Application.
            oSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            oBook.Close()
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
            oExcel = Nothing
            MsgBox("You can find the file " & "report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            excelExportFailed(oExcel, ex)
        End Try
    End Sub

    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        st = "select distinct Commodity from CommoLocation order by 1"

        ' Only the PurchaseItem query runs. The list is replaced with every purchased commodity,
        ' and the "NA" entry added on load is dropped.
        st = "select distinct Commodity from PurchaseItem order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        poItem.Items.Clear()
        For i = 0 To r - 1
            poItem.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
    End Sub

    ''' <summary>
    ''' Narrows poItem to purchased commodities whose name contains the typed text, so "cem" matches
    ''' both Cement and White Cement, and then opens the dropdown.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim st10 As String = poItem.Text.Replace("'", "''")
        st = "select distinct Commodity from CommoLocation  where Commodity  like '%" & st10 & "%' order by 1"
        st = "select distinct Commodity from PurchaseItem  where Commodity  like '%" & st10 & "%' order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        poItem.Items.Clear()
        For i = 0 To r - 1
            poItem.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
        poItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Filters by location only.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The date range dp1–dp2 still applies. The site, item and flat boxes are ignored, and
        ' only TyNa's location is matched.
        uptoFlag = 0
        st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_Master m, Issue_Item i where Location='" & TyNa.Text.Replace("'", "''") & "' and  cdate(Issue_Date)  between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
        filter(st, sender.Text)

    End Sub

    ''' <summary>
    ''' Passes dg1 as it is currently bound, whether to issue items or to a showMaster result, to
    ''' sumSelected.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumSelected(dg1)
    End Sub
End Class
