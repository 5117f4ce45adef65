' Shows a printable report chosen by the string in Type, loading its rows from the SQL held in
' stPrint when the form opens. Each recognised Type value is paired with one report class. The
' load handler runs the query into a fresh DataSet table named INV, binds that table to the
' report, and hands the report to CRV1 for display. Type and stPrint are only read here, so they
' must already hold the wanted report key and query before the form is shown. Any failure while
' querying or binding is reported in a message box rather than stopping the form.
Imports System.Data.OleDb
Public Class RepotPRINT

    ''' <summary>
    ''' Runs once when the form loads. All the work is one If/ElseIf chain on Type, so the first
    ''' matching key wins, and a value that matches none of them falls past End If with no report
    ''' bound.
    ''' </summary>
    Private Sub RepotPRINT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Refreshes CRV1 before any report source is assigned, so this call acts on whatever
            ' CRV1 held at load, not on the report chosen below.
            CRV1.Refresh()
            If Type = "issue" Then
                st = stPrint
                ' Every branch that loads data repeats the same steps, and only the report class
                ' changes: copy stPrint, build an adapter over it, fill a new DataSet, then bind
                ' the table. To add a report, add a branch of this shape with a new Type key and
                ' its report class.
                adp = New OleDbDataAdapter(st, cn)
                ' A new DataSet is needed each time because Fill appends rows to an existing table
                ' of the same name. Reusing the old pds would stack this query's rows under the
                ' rows of the previous report.
                pds = New DataSet
                ' Fill creates the INV table from the columns the query returns. Every branch uses
                ' the same table name, so each report receives a table called INV whatever the
                ' query selected.
                r = adp.Fill(pds, "INV")
                Dim rpt As New Issue_Print
                ' Only the INV DataTable is passed to the report, not the whole DataSet.
                rpt.SetDataSource(pds.Tables("INV"))
                ' Assigning ReportSource is what makes CRV1 show this report. A branch that skips
                ' this step leaves the viewer as it was.
                CRV1.ReportSource = rpt


            ElseIf Type = "itemLedger" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New LedgerItem
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "issueRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New Issue_PrintRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "issueDamage" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The issueDamage key maps to ShortageDamage_Print, so key names and report class
                ' names do not always match. Check the pairing here rather than guessing it from
                ' the key.
                Dim rpt As New ShortageDamage_Print
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "issueALL" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New IssueALLprint
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "issueALLSite" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New IssueALLprintSite
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "issueALLRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New IssueALLprintRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "damageALL" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' Likewise, damageALL is served by ShortageALLprint, not by a class named after
                ' the key.
                Dim rpt As New ShortageALLprint
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "block" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New IssueBlockwise
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "blockRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New IssueBlockwiseRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "GRN" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchaseGRN
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "GRNRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchaseGRNRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "StockValue" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' StockValue is bound to StockAmountGRN, a class named for GRN even though its key
                ' differs from the GRN branch above.
                Dim rpt As New StockAmountGRN
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "summ" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New StockSumm_Print
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "transfer" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New Site_Print
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "short" Then

            ElseIf Type = "PO" Then
                ' The short key just above has an empty branch, so choosing it loads no data and
                ' binds no report. PO loads Material_PO_Print in the usual way.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New Material_PO_Print
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurSumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchNewSumm
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurALL" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchNew
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurSummRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchNewSummRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurALLRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchNewRetu
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurchDetail-1" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchDetail1
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "PurchDetail-2" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchDetail2
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "PurchDetail-3" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New PurchDetail3
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "IssueDetail-1" Then

            ElseIf Type = "IssueDetail-2" Then


            ElseIf Type = "weekBag" Then
                ' IssueDetail-1 and IssueDetail-2 above match their keys but run nothing. weekBag
                ' is bound to StockALLQty.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New StockALLQty
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "weekQty" Then


            ElseIf Type = "weekALL" Then
                ' weekQty, just above, is likewise empty. The three weekALL keys differ only in
                ' which stock summary report receives the same INV table.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New StockALLSummItem
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "weekALLSite" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New StockALLSummSite
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt

            ElseIf Type = "weekALLDate" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim rpt As New StockALLNewDate
                rpt.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = rpt


            ElseIf Type = "stockcommPaddy" Then

            ElseIf Type = "gatepass" Then

            ElseIf Type = "challan" Then

            ElseIf Type = "PaddyPurchase" Then

            ElseIf Type = "CMRPaddyPurchase" Then

            ElseIf Type = "CMRSale" Then

            ElseIf Type = "Ledger" Then

            ElseIf Type = "daybook" Then

            ElseIf Type = "Salary" Then

            ElseIf Type = "capital" Then
                ' Every key from stockcommPaddy through Salary is matched by an empty branch.
                ' capital runs the query and fills pds, but it creates no report and sets no
                ' ReportSource, so CRV1 shows nothing new for it.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")

            End If

        Catch ex As Exception
            ' ex.ToString gives the exception type, message and stack trace, not just the message.
            ' After the box closes, the form finishes loading with whatever CRV1 already had,
            ' since the empty Finally does nothing.
            MsgBox(" Database error:" & ex.ToString)
        Finally
        End Try
    End Sub
End Class
