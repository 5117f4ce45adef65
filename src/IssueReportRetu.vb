' Builds issue-return reports from the Issue_MasterRetu and Issue_ItemRetu tables. On load the
' form reads Settings. Unless Settings already records the previous calendar month as done, it
' fills Issue_PrintRetu with that month's returns, prices each line from PurchaseItem and exports
' a Crystal report to PDF. The Period, UptoDate and Button6 handlers build an insert query from
' the date pickers and the sit and poItem choices and pass it to filter, which refills the same
' print table, prices it the same way and sets [Type] and stPrint before showing RepotPRINT.
' sitebase_Click builds IssueSiteTemp with per-block quantities, while cno, disp and the Excel
' export work on single returns shown in dg1.
Imports System.Linq
Imports System.Runtime.InteropServices

Imports System.Windows.Forms
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports Microsoft.Office.Interop

''' <summary>
''' The methods share the connection cn, the adapter adp, the command cmd and the text st, so each
''' step builds st, runs it and leaves these holding the state of the last query.
''' </summary>
Public Class IssueReportRetu
    ''' <summary>
    ''' i is the loop counter reused by many For loops, and r is the row count of the latest Fill;
    ''' both are fields, so every method overwrites them.
    ''' </summary>
    Private pid As Integer, qt As Integer, ur As Integer, r As Integer, pp3 As Integer, i As Integer
    ''' <summary>
    ''' st holds the SQL text about to run, and each query step replaces it.
    ''' </summary>
    Private par, m_t, rema, st, ss, qtyModify As String
    Private dd1, lds As DataSet

    ''' <summary>
    ''' Settings is read before monthlyIssReturnReport runs because that method compares
    ''' LastIssRepoPeriod with the previous month. Only the first row's columns 1 to 5 are used;
    ''' with no row, those values keep what they held. Each combo box then gets a leading NA entry,
    ''' which the report handlers treat like an empty choice, meaning no filter on that field.
    ''' </summary>
    Private Sub Issue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select * from Settings"
        ' OleDbDataAdapter.Fill opens a closed connection itself and closes it again, so the
        ' Settings and list queries need no explicit Open.
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        If r <> 0 Then
            CashPurLimit = ds.Tables("cha").Rows(0).Item(1).ToString
            LastPurRepoPeriod = ds.Tables("cha").Rows(0).Item(2).ToString
            Email = ds.Tables("cha").Rows(0).Item(3).ToString
            LastIssRepoPeriod = ds.Tables("cha").Rows(0).Item(4).ToString
            LastDamRepoPeriod = ds.Tables("cha").Rows(0).Item(5).ToString
        End If
        monthlyIssReturnReport()

        Try
            st = "select  distinct ApprovedDate from Issue_MasterRetu  order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' This local ds, and the local r declared with it, hide the shared ds and the field r
            ' for the rest of the block.
            Dim ds As New DataSet
            Dim r = adp.Fill(ds, "cha")
            sit.Items.Clear()
            sit.Items.Add("NA")


            For i = 0 To r - 1
                sit.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select  distinct Commodity from Issue_ItemRetu"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            poItem.Items.Clear()
            poItem.Items.Add("NA")

            For i = 0 To r - 1
                poItem.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

        Catch ex As Exception
            MsgBox(" Initial Entry." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works out the previous calendar month and, unless LastIssRepoPeriod already equals it,
    ''' rebuilds Issue_PrintRetu for that month, prices its lines and exports the report. Example:
    ''' run in January 2024, m becomes 12 and y becomes 2023, so start is 01-12-2023, last is
    ''' 31-12-2023 and fromTo is 01-12-2023 To 31-12-2023.
    ''' </summary>
    Private Sub monthlyIssReturnReport()
        Dim y As Integer = Format(Now.Date.Year, "0000")
        Dim m As Integer = Format(Now.Date.Month, "00")
        Dim noOfDays, ir As Integer
        Dim start, last, fromTo As String
        ' January wraps to December of the year before; any other month just steps back one.
        If m = 1 Then m = 12 : y = y - 1 Else m = m - 1

        If m = 1 Or m = 3 Or m = 5 Or m = 7 Or m = 8 Or m = 10 Or m = 12 Then
            noOfDays = 31
        ElseIf m = 2 Then
            ' February gets 29 days whenever the year divides by 4, so a run in March 2024 ends
            ' the period on 29-02-2024.
            noOfDays = IIf((y Mod 4) = 0, 29, 28)
        Else
            noOfDays = 30
        End If

        ' Both bounds are dd-MM-yyyy text handed to cdate inside the SQL, so the query's own date
        ' conversion decides how they are read.
        start = "01" & "-" & Format(m, "00") & "-" & Format(y, "0000")
        last = Format(noOfDays, "00") & "-" & Format(m, "00") & "-" & Format(y, "0000")
        fromTo = start & " To " & last

        ' The period is written to Settings only after the PDF is written, so a failed report is
        ' tried again on the next call.
        If LastIssRepoPeriod = fromTo Then

        Else
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The print table is emptied before the new period is inserted. This delete runs
            ' before the Try, so an error here is not caught by this method's handler.
            st = "delete from Issue_PrintRetu"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            Try
                If cn.State = ConnectionState.Closed Then cn.Open()

                ' Master and item rows are joined on Return_Id. The insert is positional, so the
                ' print table's columns must list the master columns first, then Commodity, Unit,
                ' Qty, ItemRem, Location and GRNno in that order.
                st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i " & _
                "where cdate(Return_Date)  between cdate('" & start & "') and cdate('" & last & "') and m.Return_Id=i.Return_Id" & _
                " order by cdate(Return_Date)"

                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Every row gets the same period heading in Note1 and the same report title in
                ' PreparedDate.
                st = "update Issue_PrintRetu set Note1='Period::" & start & " To " & last & "',PreparedDate='Issue-Return Report'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "select * from Issue_PrintRetu order by Issue_Id"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                Dim r2 As Integer = 0
                For i = 0 To r - 1
                    ' Print rows are read by position: 0 is Return_Id, 12 is Commodity, 14 is the
                    ' quantity and 17 is GRNno. These positions hold only while the master table
                    ' has twelve columns ahead of the item columns.
                    Dim Issue_Id As String = ds1.Tables("cha").Rows(i).Item(0).ToString

                    Dim GRNno As String = ds1.Tables("cha").Rows(i).Item(17).ToString
                    Dim Commodity As String = ds1.Tables("cha").Rows(i).Item(12).ToString

                    Dim recvQty As String = ds1.Tables("cha").Rows(i).Item(14).ToString

                    ' The purchase line is found by GRN number and commodity; quotes in the
                    ' commodity are doubled for the SQL literal, while GRNno goes in unquoted as a
                    ' number. With no match, the print row keeps the values copied from the master
                    ' row; with several matches, the first is used.
                    st = "select *  from PurchaseItem  where GRNno=" & GRNno & " and Commodity='" & Replace(Commodity, "'", "''") & "'"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    Dim r1 = adp.Fill(dsDepo, "cha")
                    If r1 = 0 Then
                    Else
                        Dim lock As String = dsDepo.Tables("cha").Rows(0).Item(0).ToString
                        Dim rateFC1, rateLC1 As Double
                        ' PurchaseItem columns 4, 5 and 10 convert implicitly from text to Double,
                        ' so an empty cell throws and the outer Catch reports it.
                        rateLC1 = dsDepo.Tables("cha").Rows(0).Item(4).ToString
                        rateFC1 = dsDepo.Tables("cha").Rows(0).Item(5).ToString
                        Dim TotallocalRate As Double = dsDepo.Tables("cha").Rows(0).Item(10).ToString
                        Dim TotalQtyRate, approvedQty, AddVat As Double
                        Dim vat As Single
                        ' Each figure is rounded by formatting to two decimals and converting
                        ' back. Example: TotallocalRate 100, rateLC1 10 and quantity 3 give
                        ' TotalQtyRate 30.00, and rateFC1 12 gives approvedQty 36.00.
                        TotalQtyRate = Format(TotallocalRate / rateLC1 * recvQty, "0.00")

                        approvedQty = Format(rateFC1 * recvQty, "0.00")

                        ' Subtracting 0 turns the first text into a number, so the + adds the two
                        ' rates instead of joining strings; 9 and 9 give 18. With approvedQty 36
                        ' this gives AddVat 6.48 and Remark 36 + 6.48 - 30 = 12.48.
                        vat = dsDepo.Tables("cha").Rows(0).Item(7).ToString - 0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString
                        AddVat = vat * approvedQty / 100
                        Dim Remark As Double = Format(approvedQty + AddVat - TotalQtyRate, "0.00")
                        ' Computed values go into existing text columns of the print table. RefNo
                        ' holds the value, Vehicle the tax, Remark the difference, ApprovedBy
                        ' TotalQtyRate and ItemRem the rate. Rows sharing Return_Id, Commodity and
                        ' GRNno all get the same figures.
                        st = "update Issue_PrintRetu set RefNo='" & Format(Val(approvedQty), "0.00") & "',Vehicle='" & Format(Val(AddVat), "0.00") & "',Remark='" & Remark & _
                             "',Lock='" & Replace(lock, "'", "''") & "',ApprovedBy='" & TotalQtyRate & "',ItemRem='" & Format(rateFC1, "0.00") & "' where Return_Id=" & Issue_Id & " and Commodity='" & Replace(Commodity, "'", "''") & "' and GRNno=" & GRNno
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()

                    End If


                Next
                ' The rows are read back after the pricing updates, so the report gets the
                ' computed figures, ordered by return and date.
                st = "select * from Issue_PrintRetu order by Return_Id,cdate(Return_Date)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")

                ' The report is bound to the in-memory table instead of running its own query.
                Dim pdo As New IssueALLprintRetu
                pdo.SetDataSource(pds.Tables("INV"))
                Try
                    Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
                    Dim PDFFormats As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
                    ' The file name is fixed on drive D and keyed by the month start.
                    DiskOpts.DiskFileName = "D:\ECC-IssueReturnReport-" & start & ".pdf"
                    With pdo.ExportOptions
                        .ExportDestinationType = CrystalDecisions.[Shared].ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
                        .DestinationOptions = DiskOpts
                        .FormatOptions = PDFFormats
                    End With
                    pdo.Export()
                    st = "update Settings set LastIssRepoPeriod='" & fromTo & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' The in-memory value is updated as well as Settings, so a second call in the
                    ' same session also skips the rebuild.
                    LastIssRepoPeriod = fromTo
                Catch ex As Exception
                    MsgBox(" PDF Export Error " & ex.ToString)
                End Try

            Catch ex As Exception
                MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
            Finally
                ' This also closes the connection after a failed export, because the inner Catch
                ' does not rethrow.
                cn.Close()
            End Try
        End If
    End Sub


    Private Sub sit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sit.Click


    End Sub
    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' The return-number list is reloaded from Issue_MasterRetu on each click, so new returns
    ''' appear without reopening the form. Items keep the database value type, which upMemo and
    ''' downMemo depend on when they match by Integer.
    ''' </summary>
    Private Sub cno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cno.Click

        lds = New DataSet
        st = "select DISTINCT Return_Id from Issue_MasterRetu order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.Fill(lds, "cha")
        cno.Items.Clear()
        For i = 0 To lds.Tables("cha").Rows.Count - 1
            cno.Items.Add(lds.Tables("cha").Rows(i).Item(0))
        Next
    End Sub

    Private Sub cno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cno.SelectedIndexChanged
        Try
            ' Val turns the typed text into a number, so text that does not start with digits
            ' looks up Return_Id 0.
            st = "select * from Issue_MasterRetu where Return_Id=" & Val(cno.Text)

            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r <> 0 Then
                ' Master columns 1, 3, 4 and 5 fill the date, reference, tno and remark boxes;
                ' only the first matching row is shown.
                cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString

                RefNo.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                tno.Text = ds.Tables("cha").Rows(0).Item(4).ToString
                crem.Text = ds.Tables("cha").Rows(0).Item(5).ToString
            Else
                MsgBox("Invalid Return No.")
                Exit Sub
            End If
            ' The order of the selected columns matters, because disp adds up position 5, which is
            ' Qty in this list.
            st = "select Return_Id,GRNno,Commodity,Unit,Location,Qty,ItemRem from Issue_ItemRetu where Return_Id=" & Val(cno.Text)
            disp(st)

        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the result of the given query and shows the row count. Pointing DataSource
    ''' at the new empty dataset first clears the old rows before the fill.
    ''' </summary>
    Sub disp(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)

        r = adp.Fill(ds, "cha")
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        icount.Text = "No. of Item=" & r

        Dim TAmt As Double = 0
        Dim TVat As Double = 0

        If r <> 0 Then
            ' TAmt adds column 5 of each row, which is Qty for the query from
            ' cno_SelectedIndexChanged; a null there makes the addition throw.
            For i = 0 To r - 1
                TAmt = TAmt + ds.Tables("cha").Rows(i).Item(5)
            Next

        End If
    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the cno selection to the previous entry. The text is converted to Integer, so
    ''' non-numeric text throws. IndexOf then matches only if a stored item equals that boxed
    ''' Integer; the first entry and a value not found (index -1) both stop at the check below.
    ''' Example: items 101, 102, 103 with text 102 select 101. Changing cno.Text can raise
    ''' SelectedIndexChanged, which reloads the return.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim indx, itm As Integer
        Dim str As String = cno.Text
        If str = "" Or cno.Items.Count = 0 Then

            Exit Sub
        End If
        itm = str
        indx = cno.Items.IndexOf(itm)
        If indx < 1 Then
            Exit Sub
        End If
        indx = indx - 1
        cno.Text = cno.Items.Item(indx)
    End Sub

    ''' <summary>
    ''' Moves to the next entry. Empty text picks the first entry, and the last entry stays put. A
    ''' value not in the list gives index -1, which the +1 turns into the first entry. Example:
    ''' items 101, 102, 103 with text 102 select 103.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim indx, itm As Integer
        indx = 0
        Dim str As String = cno.Text
        If cno.Items.Count = 0 Then Exit Sub

        If str = "" Then
            indx = 0
        Else
            itm = str
            indx = cno.Items.IndexOf(itm)
            If indx = cno.Items.Count - 1 Then Exit Sub
            indx = indx + 1
        End If
        cno.Text = cno.Items.Item(indx)
    End Sub

    ''' <summary>
    ''' Clears the reference and tno boxes, empties the grid and blanks sit, which the report
    ''' handlers then treat as no site filter.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click

        Try
            RefNo.Text = ""
            tno.Text = ""

            ds = New DataSet
            dg1.DataSource = ds
            sit.Text = ""

        Catch ex As Exception
            MsgBox(" Empty Field. " & ex.ToString)
        Finally
        End Try


    End Sub
    ''' <summary>
    ''' Releases a COM reference held by the Excel export and forces a garbage collection; a failing
    ''' release is swallowed. Setting obj to Nothing changes only this ByVal copy, and the caller's
    ''' variable still refers to the object.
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
    ''' Copies dg1 into a new Excel workbook, with headers in row 1 and data from row 2, then saves
    ''' report.xls and opens it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim xlexcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            xlexcel = New Microsoft.Office.Interop.Excel.Application
            xlWorkBook = xlexcel.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            'Add table headers going cell by cell
            For c As Integer = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            ' The loop stops one row before RowCount, leaving out the grid's last row, which is
            ' the blank new-entry row when the grid lets users add rows.
            For r As Integer = 0 To dg1.RowCount - 2
                For c As Integer = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the cell as text, so dates and codes
                    ' are not reformatted and keep leading zeros. A header containing both dat and
                    ' code gets the same text written twice.
                    If dg1.Columns(c).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1(c, r).Value.ToString
                    Else
                        xlWorkSheet.Cells(r + 2, c + 1) = dg1(c, r).Value.ToString
                    End If

                    If dg1.Columns(c).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1(c, r).Value.ToString
                    End If
                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the current directory, so the file lands
            ' wherever the process is running.
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlWorkBook.Close()
            xlexcel.Quit()
            releaseObject(xlexcel)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            xlexcel = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so a directory name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' xlexcel is still Nothing if the Excel application could not be created, and it is
            ' passed on either way.
            excelExportFailed(xlexcel, ex)
        End Try
    End Sub

    Private Sub poItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles poItem.Click

    End Sub

    Private Sub poItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poItem.SelectedIndexChanged

    End Sub


    'Master Option
    Sub showMaster(ByVal st As String)
        ' Runs the select in st and shows it in dg1 under the table name chal. With zero rows, the
        ' grid stays bound to the empty dataset and a message appears instead of the count.
        Try

            Dim ds As New DataSet
            dg1.DataSource = ds
            adp = New OleDb.OleDbDataAdapter(st, cn)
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

    ''' <summary>
    ''' Shared back end of the Period, UptoDate and Button6 reports. It empties Issue_PrintRetu,
    ''' runs the insert passed in ss, writes the heading chosen by uptoFlag and prices each row from
    ''' PurchaseItem just as monthlyIssReturnReport does. It then sets [Type] and stPrint and shows
    ''' RepotPRINT. Callers set uptoFlag first, because the heading reads it.
    ''' </summary>
    Sub filter(ByVal ss As String, ByVal ty As String)
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from Issue_PrintRetu"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' uptoFlag 1 gives a heading with only dp2's date after Period:: UpTo; any other value
            ' shows both picker texts.
            If uptoFlag = 1 Then
                st = "update Issue_printRetu set Note1='Period:: UpTo " & dp2.Text & "'"
            Else
                st = "update Issue_printRetu set Note1='Period::" & dp1.Text & " To " & dp2.Text & "'"
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update Issue_printRetu set PreparedDate='Return Issue Report'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Issue_printRetu order by Return_Id"


            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim r2 As Integer = 0
            For i = 0 To r - 1
                ' These use the same positions and pricing as the monthly loop, so both loops must
                ' change together when the print table or PurchaseItem layout changes.
                Dim Return_Id As String = ds1.Tables("cha").Rows(i).Item(0).ToString

                Dim GRNno As String = ds1.Tables("cha").Rows(i).Item(17).ToString
                Dim Commodity As String = ds1.Tables("cha").Rows(i).Item(12).ToString
                Dim recvQty As String = ds1.Tables("cha").Rows(i).Item(14).ToString

                st = "select *  from PurchaseItem  where GRNno=" & GRNno & " and Commodity='" & Replace(Commodity, "'", "''") & "'"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r1 = adp.Fill(dsDepo, "cha")
                If r1 = 0 Then
                Else
                    Dim lock As String = dsDepo.Tables("cha").Rows(0).Item(0).ToString
                    Dim rateFC1, rateLC1 As Double
                    rateLC1 = dsDepo.Tables("cha").Rows(0).Item(4).ToString
                    rateFC1 = dsDepo.Tables("cha").Rows(0).Item(5).ToString
                    Dim TotallocalRate As Double = dsDepo.Tables("cha").Rows(0).Item(10).ToString
                    Dim TotalQtyRate, approvedQty, AddVat As Double
                    Dim vat As Single
                    TotalQtyRate = Format(TotallocalRate / rateLC1 * recvQty, "0.00")

                    approvedQty = Format(rateFC1 * recvQty, "0.00")

                    vat = dsDepo.Tables("cha").Rows(0).Item(7).ToString - 0 + dsDepo.Tables("cha").Rows(0).Item(13).ToString
                    AddVat = vat * approvedQty / 100
                    Dim Remark As Double = Format(approvedQty + AddVat - TotalQtyRate, "0.00")
                    ' The match on Return_Id, Commodity and GRNno means every print row for the
                    ' same return and purchase line gets the same figures, computed from the
                    ' quantity of whichever of them is processed last.
                    st = "update Issue_printRetu set ItemRem='" & Format(Val(rateFC1), "0.00") & "',RefNo='" & Format(Val(approvedQty), "0.00") & "',Vehicle='" & Format(Val(AddVat), "0.00") & "',Remark='" & Remark & _
                         "',Lock='" & Replace(lock, "'", "''") & "',ApprovedBy='" & TotalQtyRate & "' where Return_Id=" & Return_Id & " and Commodity='" & Replace(Commodity, "'", "''") & "' and GRNno=" & GRNno
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()


                End If


            Next

            ' [Type] and stPrint are set before RepotPRINT is created, and the query orders the
            ' rows by return and then date.
            [Type] = "issueALLRetu"
            st = "select * from Issue_printRetu order by Return_Id,cdate(Return_Date)"
            stPrint = st
            Dim issue As New RepotPRINT
            issue.Show()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            ' The connection is closed after the report form is shown, and also when any step
            ' above failed.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the insert for all returns up to dp2. It is narrowed by ApprovedDate when sit holds
    ''' something other than empty or NA, and by Commodity when poItem does. Example: sit NA with
    ''' poItem Cement fails the first three tests and takes the last branch, filtering by commodity
    ''' alone.
    ''' </summary>
    Private Sub UptoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UptoDate.Click
        uptoFlag = 1
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i " & _
           "where cdate(Return_Date) <= cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by i.Return_Id,cdate(Return_Date)"
        ElseIf (sit.Text <> "" And sit.Text <> "NA") And (poItem.Text <> "" And poItem.Text <> "NA") Then
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where Commodity='" & _
                 Replace(poItem.Text, "'", "''") & "' and ApprovedDate='" & Replace(sit.Text, "'", "''") & "' and cdate(Return_Date) <= cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by i.Return_Id,cdate(Return_Date)"
        ElseIf (poItem.Text = "" Or poItem.Text = "NA") Then
            ' Reached only when sit holds a value and poItem does not, since the first two
            ' branches cover the other cases.
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where ApprovedDate='" & _
                 Replace(sit.Text, "'", "''") & "' and cdate(Return_Date) <= cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by i.Return_Id,cdate(Return_Date)"
        Else
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where Commodity='" & _
                Replace(poItem.Text, "'", "''") & "' and cdate(Return_Date) <= cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by i.Return_Id,cdate(Return_Date)"
        End If
        ' The flag set above tells filter to write the up-to heading.
        filter(st, sender.Text)
    End Sub

    ''' <summary>
    ''' Builds IssueSiteTemp for rows whose Issue_Date lies between the pickers. The first pass
    ''' inserts one row per distinct Commodity_GRNno key. The second pass reads joined master and
    ''' item rows, prices each from PurchaseItem and writes the amounts into the row with the same
    ''' key. RepotPRINT is shown afterwards, even if the build failed.
    ''' </summary>
    Private Sub sitebase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sitebase.Click
        uptoFlag = 0
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' A failing delete is ignored, and the build goes on with whatever rows the table
            ' already holds.
            Try
                st = "delete from IssueSiteTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' & joins text inside the query, so commodity Cement with GRN 42 gives the key
            ' Cement_42; the second pass rebuilds the same text to find the row.
            st = "select distinct (Commodity&'_'&GRNno) from Issue_ItemRetu where Issue_Id in(select Issue_Id from Issue_MasterRetu " & _
            "where cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            For i = 0 To r - 1
                Dim s As String = ds1.Tables("cha").Rows(i).Item(0).ToString

                ' Each key row also gets the period text built from both pickers.
                st = "Insert into IssueSiteTemp(Commodity,Period) values('" & Replace(s, "'", "''") & "','From " & dp1.Text & " TO " & dp2.Text & "')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next

            st = "select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i " & _
             "where cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id " & _
             " order by cdate(Issue_Date)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            Dim r1 = adp.Fill(ds, "cha")
            For i = 1 To r1 - 1
                ' These read the joined row by position, whatever their names: 2 is the third
                ' master column, 12 is Commodity, 13 is Unit, 14 is the quantity and 17 is GRNno.
                Dim Issue_Id As String = ds.Tables("cha").Rows(i).Item(2).ToString
                Dim section As String = ds.Tables("cha").Rows(i).Item(12).ToString
                Dim projects As String = ds.Tables("cha").Rows(i).Item(13).ToString
                Dim Issue_Date As String = ds.Tables("cha").Rows(i).Item(14).ToString

                Dim GRNno As String = ds.Tables("cha").Rows(i).Item(17).ToString

                Dim CommGRN As String = section & "_" & GRNno


                ' Rate and twice GSTRate come from the first PurchaseItem row for the GRN. If no
                ' row exists, Rows(0) throws and the outer Catch ends the build with its message.
                st = "select Rate,GSTRate*2 from PurchaseItem  where GRNno=" & GRNno
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                Dim r2 = adp.Fill(ds2, "cha")
                Dim rateLC As Single = 0
                Dim rateFC As Single = 0
                Dim vatVal As Single = 0
                Dim totQtyRate As Double = 0
                rateLC = ds2.Tables("cha").Rows(0).Item(0).ToString
                rateFC = ds2.Tables("cha").Rows(0).Item(1).ToString
                ' Example: quantity 4, Rate 50 and GSTRate 9 give rateFC 18, vatVal 4 * 50 * 18 /
                ' 100 = 36 and totQtyRate 236.
                vatVal = Issue_Date * rateLC * rateFC / 100

                totQtyRate = Issue_Date * rateLC + vatVal
                ' Updates set values rather than add to them, so when several rows share a key,
                ' the last row's figures remain.
                st = "update IssueSiteTemp set TotalAmt=" & totQtyRate & " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' The third master column chooses the block column by substring, tested in order.
                ' BLOCK-5 to BLOCK-8 go to BLOCK_1 to BLOCK_4, BLOCK-9 goes to BLOCK_6, and
                ' anything else goes to BLOCK_5, the only branch that leaves Rate and GSTRate
                ' untouched.
                If Issue_Id.Contains("A EXT SITE(BLOCK-5") Then

                    st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_1=" & Issue_Date & ",Rate=" & rateLC & ",GSTRate=" & rateFC & _
                " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Else
                    If Issue_Id.Contains("A EXT SITE(BLOCK-6") Then
                        st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_2=" & Issue_Date & ",Rate=" & rateLC & ",GSTRate=" & rateFC & _
                              " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    Else
                        If Issue_Id.Contains("A EXT SITE(BLOCK-7") Then
                            st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_3=" & Issue_Date & ",Rate=" & rateLC & ",GSTRate=" & rateFC & _
                               " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()
                        Else
                            If Issue_Id.Contains("A EXT SITE(BLOCK-8") Then
                                st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_4=" & Issue_Date & ",Rate=" & rateLC & ",GSTRate=" & rateFC & _
                                  " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                                cmd = New OleDb.OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Else
                                If Issue_Id.Contains("A EXT SITE(BLOCK-9") Then
                                    st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_6=" & Issue_Date & ",Rate=" & rateLC & ",GSTRate=" & rateFC & _
                                        " where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                                    cmd = New OleDb.OleDbCommand(st, cn)
                                    cmd.ExecuteNonQuery()
                                Else
                                    st = "update IssueSiteTemp set Unit='" & Replace(projects, "'", "''") & "',BLOCK_5=" & Issue_Date & " " &
                                        "where Commodity='" & Replace(CommGRN, "'", "''") & "'"
                                    cmd = New OleDb.OleDbCommand(st, cn)
                                    cmd.ExecuteNonQuery()
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        ' This runs after the Finally, so the report opens even when the build stopped early.
        [Type] = "blockRetu"
        Try
            st = "select * from IssueSiteTemp order by Commodity"
            stPrint = st
            Dim pds As New RepotPRINT
            pds.Show()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Makes the same four-way choice as UptoDate_Click, but bounded inclusively by dp1 and dp2
    ''' through between and ordered by date only. uptoFlag 0 makes filter print both dates.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        uptoFlag = 0
        If (sit.Text = "" Or sit.Text = "NA") And (poItem.Text = "" Or poItem.Text = "NA") Then
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i " & _
           "where cdate(Return_Date)  between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by cdate(Return_Date)"
        ElseIf (sit.Text <> "" And sit.Text <> "NA") And (poItem.Text <> "" And poItem.Text <> "NA") Then
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where Commodity='" & _
                 Replace(poItem.Text, "'", "''") & "' and ApprovedDate='" & Replace(sit.Text, "'", "''") & "' and cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by cdate(Return_Date)"
        ElseIf (poItem.Text = "" Or poItem.Text = "NA") Then
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where ApprovedDate='" & _
                 Replace(sit.Text, "'", "''") & "' and cdate(Return_Date) between cdate('" & dp1.Text & "') and  cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by cdate(Return_Date)"
        Else
            st = "insert into Issue_PrintRetu select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where Commodity='" & _
                Replace(poItem.Text, "'", "''") & "' and cdate(Return_Date) between cdate('" & dp1.Text & "') and  cdate('" & dp2.Text & "') and m.Return_Id=i.Return_Id order by cdate(Return_Date)"
        End If
        filter(st, sender.Text)
    End Sub

    ''' <summary>
    ''' Reloads the vehicle list from Issue_MasterRetu on each click, replacing the earlier items.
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
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

 
    ''' <summary>
    ''' Needs both a commodity and a site. Here sit is matched against IssueToProject and the dates
    ''' against Issue_Date. uptoFlag keeps whatever the last Period or UptoDate click set, and that
    ''' value decides filter's heading.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        If poItem.Text = "" Or sit.Text = "" Then
            MsgBox("Item/Site not Selected.")
        Else
            st = "insert into Issue_Print select m.*,Commodity,Unit,Qty,ItemRem,Location,GRNno from Issue_MasterRetu m, Issue_ItemRetu i where Commodity='" &
            Replace(poItem.Text, "'", "''") & "' and IssueToProject='" & Replace(sit.Text, "'", "''") & "' and cdate(Issue_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Issue_Id=i.Issue_Id order by cdate(Issue_Date)"
            filter(st, sender.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same export as exp_excel_Click, and this is the one attached to exp_excel through its
    ''' Handles clause; the two bodies must change together to keep their output alike.
    ''' </summary>
    Private Sub exp_excel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlexcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            xlexcel = New Microsoft.Office.Interop.Excel.Application
            xlWorkBook = xlexcel.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            'Add table headers going cell by cell
            For c As Integer = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            For r As Integer = 0 To dg1.RowCount - 2
                For c As Integer = 0 To dg1.ColumnCount - 1
                    If dg1.Columns(c).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1(c, r).Value.ToString
                    Else
                        xlWorkSheet.Cells(r + 2, c + 1) = dg1(c, r).Value.ToString
                    End If

                    If dg1.Columns(c).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1(c, r).Value.ToString
                    End If
                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlWorkBook.Close()
            xlexcel.Quit()
            releaseObject(xlexcel)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            xlexcel = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            excelExportFailed(xlexcel, ex)
        End Try
    End Sub


    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumSelected(dg1)
    End Sub
End Class
