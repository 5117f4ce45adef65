''' <summary>
''' Serves as the application's main window. On load it checks the system date format, runs initItem
''' and loadTables, applies a date-based expiry check, shows the login dialog and fills the GRN, PO
''' and commodity pick lists from the database. Most buttons and menu items just open another form,
''' and many expense buttons reuse one CommonExp form, changing its captions and visible controls
''' before showing it. The PO and GRN buttons pass the chosen number into DashBoardSelect. The
''' item-ledger button rebuilds the PurchaseTemp table with running totals and hands a query to
''' RepotPRINT through the shared stPrint and Type values. Every query goes through the shared
''' connection cn and the shared st, adp, ds1, r and cmd variables, so each query overwrites the
''' values left by the one before it.
''' </summary>
Public Class MainMenu

    ''' <summary>
    ''' Reruns the whole load sequence instead of closing the form: the date checks, the expiry
    ''' check, the modal login dialog and the refill of all three pick lists.
    ''' </summary>
    Private Sub EXITToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EXITToolStripMenuItem1.Click
        MainMenu_Load(sender, e)

    End Sub

    Private Sub COMPANYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles COMPANYToolStripMenuItem.Click

    End Sub

    Private endDat As String

    ''' <summary>
    ''' Order matters here. The date-format check runs first and ends the process on failure, so
    ''' initItem and loadTables run only when the short date gives a numeric dd-MM-yyyy string. The
    ''' login dialog is modal, so the pick lists are filled only after it closes.
    ''' </summary>
    Private Sub MainMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtt As String
        Try
            ' Now.Date.ToString uses the current culture's short date followed by a time part, so
            ' this string follows the machine's regional date settings.
            dtt = Now.Date.ToString.ToLower()
            ' A fragment of an English month name means the culture spells months out in words.
            ' The process then exits rather than carry on with a date string the rest of the
            ' program would not parse.
            If dtt.ToLower.Contains("ja") Or dtt.ToLower.Contains("fe") Or dtt.ToLower.Contains("ma") Or dtt.ToLower.Contains("apr") Or dtt.ToLower.Contains("ju") Or dtt.ToLower.Contains("au") Or dtt.ToLower.Contains("se") Or dtt.ToLower.Contains("oc") Or dtt.ToLower.Contains("no") Or dtt.ToLower.Contains("de") Then
                MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf dtt.Contains("/") Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf dtt.Substring(8, 1) = " " Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            End If
        Catch ex As Exception
            MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
            Environment.Exit(0)
        End Try
        Call initItem()
        Call loadTables()
        Try
            Dim dt As Date = DateTime.Now
            ' Builds a yyyyMMdd number. The year is padded to four digits and the month and day to
            ' two, the parts are joined as text and converted to Long. Because every value is
            ' eight digits, numeric comparison follows calendar order; for example, a day of 7
            ' becomes "07".
            Dim dateN As Long = Format(dt.Year, "0000") & Format(DateTime.Now.Month, "00") & Format(DateTime.Now.Day, "00")
            ' On or after the later cutoff, the Developer form shows the expiry message modally
            ' and the process exits once it is closed.
            If dateN >= 20250601 Then
                Dim ff As New Developer
                ff.mes.Text = "Software Has Been Expired. Renew Immediately."
                ff.ShowDialog()
                Environment.Exit(0)
            ElseIf dateN >= 20250501 Then
                Dim ff As New Developer
                ff.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                ff.ShowDialog()
            End If
            ' ShowDialog(Me) blocks until the login form closes. use.Text is set only afterwards,
            ' so it shows whatever uuid holds at that moment.
            Dim lll As New login
            lll.ShowDialog(Me)
            use.Text = "Current User : " & uuid

            ' Fill returns the number of rows loaded. That count is kept in r and bounds the loop,
            ' so an empty table leaves the list cleared and empty.
            st = "select  GRNno from PurchaseItem order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            grnNo.Items.Clear()
            For co As Integer = 0 To r - 1
                grnNo.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
            Next

            ' DISTINCT lists each PO number once even when Material_PO_Master holds several rows
            ' for the same PO.
            st = "select distinct PO_NO from Material_PO_Master order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "bill")
            pono.Items.Clear()
            For co As Integer = 0 To r - 1
                pono.Items.Add(ds1.Tables("bill").Rows(co).Item(0).ToString)
            Next

            st = "select distinct Commodity from CommoLocation order by 1"
            st = "select distinct Commodity from PurchaseItem order by 1"
            ' The commodity list is taken from PurchaseItem. Button7_Click_1 runs the same query
            ' to restore the full list after a search.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cnam1.Items.Clear()
            For co As Integer = 0 To r - 1
                cnam1.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub UserHandleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserHandleToolStripMenuItem.Click
        Dim uh As New userHandle
        uh.ShowDialog()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportToolStripMenuItem.Click
        Dim ds As New Developer
        ds.Show()
    End Sub
    ''' <summary>
    ''' Holds 0 while the eight report buttons Bt1 to Bt8 are hidden and 1 while they are shown.
    ''' BtView_Click is the only code that flips it.
    ''' </summary>
    Private flagView As Integer = 0

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataBackupToolStripMenuItem.Click
        Dim bk As New backup
        bk.ShowDialog()
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SaleReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DeliveryOrderHandleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeliveryOrderHandleToolStripMenuItem.Click

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click

    End Sub

    Private Sub VoucherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoucherToolStripMenuItem.Click
        Dim vv As New LedgerEntry
        vv.Show()
    End Sub

    Private Sub ArrivalReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArrivalReportToolStripMenuItem.Click

    End Sub

    Private Sub AdviceListEntryOrEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdviceListEntryOrEditToolStripMenuItem.Click
        Dim oi As New LedgerEntry
        oi.Show()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs)


        ' CommonExp_Load is called directly, before any caption is set, so the form's own load
        ' logic runs first. The captions and visibility changes below then override its defaults
        ' before Show.
        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Vehicle Fare & Travelling"
        ' ti gets a doubled ampersand while the window Text and lna keep a single one. On a
        ' control that treats & as a mnemonic prefix, "&&" is displayed as one ampersand.
        cp.ti.Text = "Vehicle Fare && Travelling"
        cp.lna.Text = "Vehicle Fare & Travelling"
        cp.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)
        Dim st As New StockReg
        st.Show()

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Coolie Cartage"
        cp.ti.Text = "Coolie Cartage"
        cp.lna.Text = "Coolie Cartage"
        ' Same setup as the other expense buttons, except the common control is also made visible
        ' for this expense head.
        cp.common.Visible = True
        cp.Show()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)

        cp.Text = "Audit & Accounting Expenses"
        cp.ti.Text = "Audit && Accounting Expenses"
        cp.lna.Text = "Audit & Accounting Expenses"
        cp.Show()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Donation"
        cp.ti.Text = "Donation"
        cp.lna.Text = "Donation"
        cp.Show()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "News Paper & Magazine"
        cp.ti.Text = "News Paper && Magazine"
        cp.lna.Text = "News Paper & Magazine"
        cp.Show()
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AdviseListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdviseListToolStripMenuItem.Click

    End Sub

    Private Sub BankBookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BankBookToolStripMenuItem.Click

    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Dim pr As New PurchaseRice
        pr.Show()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Courier && Post Expenses"
        cp.ti.Text = "Courier & Post Expenses"
        cp.lna.Text = "Courier & Post Expenses"
        cp.Show()
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Loan Installment & Loan Interest"
        cp.ti.Text = "Loan Installment && Loan Interest"
        ' Loan entries preset dche to "Transfer", hide all five payment-mode radio buttons and
        ' show the loan control in their place.
        cp.dche.Text = "Transfer"
        cp.rd11.Visible = False
        cp.rd22.Visible = False
        cp.rd33.Visible = False
        cp.rdBank.Visible = False
        cp.rdOD.Visible = False
        cp.loan.Visible = True
        cp.Show()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Tax & Licence"
        cp.ti.Text = "Tax && Licence"
        cp.lna.Text = "Tax & Licence"
        ' Tax and licence entries also show the tax control in addition to the usual captions.
        cp.tax.Visible = True
        cp.Show()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Fual Expenses"
        cp.ti.Text = "Fual Expenses"
        cp.lna.Text = "Fual Expenses"
        cp.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Salary, Wages, Bonus & Advance"
        cp.ti.Text = "Salary, Wages, Bonus && Advance"
        cp.lna.Text = "Salary, Wages, Bonus & Advance"
        ' Salary entries start with rdSal already checked and show the salary control.
        cp.rdSal.Checked = True
        cp.salary.Visible = True
        cp.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Mess Expenses"
        cp.ti.Text = "Mess Expenses"
        cp.lna.Text = "Mess Expenses"
        cp.Show()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim mpo As New Material_PO
        mpo.Show()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Printing & Stationery"
        cp.ti.Text = "Printing && Stationery"
        cp.lna.Text = "Printing & Stationery"
        cp.Show()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click

        Dim pr As New PurchaseReturn
        pr.Show()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Staff Walfare"
        cp.ti.Text = "Staff Walfare"
        cp.lna.Text = "Staff Welfare"
        cp.Show()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Mill Repairs & Maintanence"
        cp.ti.Text = "Mill Repairs && Maintanence"
        cp.lna.Text = "Mill Repairs & Maintanence"
        cp.Show()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Depreciation W/o"
        cp.ti.Text = "Depreciation W/o"
        cp.lna.Text = "Depreciation W/o"
        ' Depreciation entries show the Depre control in addition to the shared captions.
        cp.Depre.Visible = True
        cp.Show()
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Advance & Security Deposits"
        ' Here the title and ti differ: ti reads "Payment To DC && Others", while lna gets the
        ' bracketed group label and rd11 and rd33 are hidden.
        cp.ti.Text = "Payment To DC && Others"
        cp.dche.Text = "Transfer"
        cp.lna.Text = "<Advance & Deposits>"
        cp.rd11.Visible = False
        cp.rd33.Visible = False
        cp.Show()
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "I.T.Advance"
        cp.ti.Text = "I.T.Advance"
        ' Transfer is preset and rd11 and rd33 are hidden, the same pattern used for the deposit
        ' and T.D.S. buttons.
        cp.dche.Text = "Transfer"
        cp.lna.Text = "I.T.Advance"
        cp.rd11.Visible = False
        cp.rd33.Visible = False
        cp.Show()
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Drawings"
        cp.ti.Text = "Drawings"
        cp.dche.Text = "Transfer"
        cp.lna.Text = "Drawings"
        ' Drawings shows the common control and hides only rd33, so rd11 stays available here,
        ' unlike the other transfer-type heads.
        cp.common.Visible = True
        cp.rd33.Visible = False
        cp.Show()
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "T.D.S."
        cp.ti.Text = "T.D.S. Entry"
        cp.dche.Text = "Transfer"
        cp.lna.Text = "T.D.S."
        cp.rd11.Visible = False
        cp.rd33.Visible = False
        cp.Show()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Insurance && Pollution Exp."
        cp.ti.Text = "Insurance && Pollution Exp."
        cp.lna.Text = ""
        cp.Show()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim Issue As New Issue
        Issue.Show()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub LedgerToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim vv As New LedgerEntry
        vv.Show()
    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs)


        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Payment for Sundry Creditors"
        cp.ti.Text = "Payment for Sundry Creditors"
        cp.lna.Text = "<Sundry Creditors>"
        ' lnagrp is set to the ledger group name, while lna holds the same group in angle
        ' brackets.
        cp.lnagrp.Text = "Sundry Creditors"

        cp.Show()
    End Sub

    Private Sub Button38_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Payment for Advance & Deposits"
        cp.ti.Text = "Payment for Advance & Deposits"
        cp.lna.Text = "<Advance & Deposits>"
        cp.lnagrp.Text = "Advance & Deposits"
        cp.Show()
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Mill Labour Work"
        cp.ti.Text = "Mill Labour Work"
        cp.lna.Text = "Mill Labour Work"
        cp.Show()
    End Sub

    Private Sub Button42_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button43_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        Dim nn As New SetOpening
        nn.Show()

    End Sub

    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        Dim nn As New ShortageDamage
        nn.Show()
    End Sub

    Private Sub Button46_Click(sender As Object, e As EventArgs)
        Dim nn As New Set_Reorder_Level
        nn.Show()
    End Sub

    Private Sub Button47_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Payment To Party"
        cp.ti.Text = "Payment To Party"
        cp.lna.Text = ""
        ' Same group as the sundry-creditor button, but lna is set to an empty string instead of
        ' the bracketed label.
        cp.lnagrp.Text = "Sundry Creditors"
        cp.Show()
    End Sub

    Private Sub Button48_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "OT & Extra Labour Expense"
        cp.ti.Text = "OT && Extra Labour Expense"
        cp.lna.Text = "OT & Extra Labour Expense"
        ' Overtime entries hide rd22 and rd33 but leave rd11 visible.
        cp.rd22.Visible = False
        cp.rd33.Visible = False
        cp.Show()
    End Sub

    Private Sub Button11_Click_1(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Electricity Duty"
        cp.ti.Text = "Electricity Duty"
        cp.lna.Text = "Electricity Duty"
        cp.Show()
    End Sub

    Private Sub Button49_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "EPF Expenses"
        cp.ti.Text = "EPF Expenses"
        cp.lna.Text = "EPF Expenses"
        cp.Show()
    End Sub

    Private Sub Button50_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Mutia Expenses"
        cp.ti.Text = "Mutia Expenses"
        cp.lna.Text = "Mutia Expenses"
        cp.Show()
    End Sub

    Private Sub Button54_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Levy Expenses"
        cp.ti.Text = "Levy Expenses"
        cp.lna.Text = "Levy Expenses"
        cp.Show()
    End Sub

    Private Sub Button55_Click(sender As Object, e As EventArgs)

        Dim cp As New CommonExp
        cp.CommonExp_Load(sender, e)
        cp.Text = "Office Expenses"
        cp.ti.Text = "Office Expenses"
        cp.lna.Text = "Office Expenses"
        cp.Show()
    End Sub

    Private Sub Button56_Click(sender As Object, e As EventArgs)
        Dim nh As New LogScript
        nh.Show()
    End Sub

    Private Sub Button53_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        Dim nn As New SiteToSiteTransfer
        nn.Show()
    End Sub

    Private Sub Button39_Click(sender As Object, e As EventArgs)
        Try
            ' Process.Start resolves the relative file name against the current working directory.
            ' Any exception, not only a missing file, produces the same "File Not Found." message.
            Process.Start("MillStock1920.exe")


        Catch ex As Exception
            MsgBox("File Not Found.")
        Finally

        End Try
        Exit Sub

    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs)


    End Sub
    Private Sub Button58_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DayBookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DayBookToolStripMenuItem.Click

    End Sub

    Private Sub Button62_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Button60_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub SaveSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveSettingToolStripMenuItem.Click

    End Sub


    Private Sub CheckAppToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckAppToolStripMenuItem.Click
        Dim nn As New ApproveCheck
        nn.Show()
    End Sub

    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        Dim nn As New IssueRetu
        nn.Show()

    End Sub

    ''' <summary>
    ''' Toggles a collapsible report section. A click while flagView is 0 shows Bt1 to Bt8 and
    ''' changes the caption arrow to point up; the next click hides them and points it down.
    ''' </summary>
    Private Sub BtView_Click(sender As Object, e As EventArgs) Handles BtView.Click
        If flagView = 0 Then
            flagView = 1
            BtView.Text = "Report                         ˄"
            Bt1.Visible = True
            Bt2.Visible = True
            Bt3.Visible = True
            Bt4.Visible = True
            Bt5.Visible = True
            Bt6.Visible = True
            Bt7.Visible = True
            Bt8.Visible = True
        Else
            flagView = 0
            BtView.Text = "Report                         ˅"
            Bt1.Visible = False
            Bt2.Visible = False
            Bt3.Visible = False
            Bt4.Visible = False
            Bt5.Visible = False
            Bt6.Visible = False
            Bt7.Visible = False
            Bt8.Visible = False
        End If

    End Sub

    Private Sub Bt1_Click(sender As Object, e As EventArgs) Handles Bt1.Click
        Dim cee As New Material_POReport
        cee.Show()
    End Sub

    Private Sub Bt2_Click(sender As Object, e As EventArgs) Handles Bt2.Click
        Dim cee As New PurchaseRiceReport
        cee.Show()
    End Sub

    Private Sub Bt3_Click(sender As Object, e As EventArgs) Handles Bt3.Click
        Dim cee As New IssueReport
        cee.Show()
    End Sub

    Private Sub Bt4_Click(sender As Object, e As EventArgs) Handles Bt4.Click
        Dim cee As New ShortageDamageReport
        cee.Show()
    End Sub

    Private Sub Bt5_Click(sender As Object, e As EventArgs) Handles Bt5.Click
        Dim st As New StockReg
        st.Show()
    End Sub

    Private Sub Bt6_Click(sender As Object, e As EventArgs) Handles Bt6.Click
        Dim cee As New PurchaseReturnReport
        cee.Show()
    End Sub

    Private Sub Bt7_Click(sender As Object, e As EventArgs) Handles Bt7.Click
        Dim cee As New IssueReportRetu
        cee.Show()
    End Sub

    Private Sub Bt8_Click(sender As Object, e As EventArgs) Handles Bt8.Click
        Dim cee As New SiteToSiteTransferReport
        cee.Show()
    End Sub

    Private Sub poBase_Click(sender As Object, e As EventArgs) Handles poBase.Click
        ' A PO number is required. DashBoardSelect then opens with rd11 checked and po set, so it
        ' starts in PO mode.
        If pono.Text = "" Then
            MsgBox("Empty PO No.")
            Exit Sub
        End If
        Dim ees As New DashBoardSelect
        ees.rd11.Checked = True
        ees.po = pono.Text
        ees.Show()
    End Sub

    Private Sub grnBase_Click(sender As Object, e As EventArgs) Handles grnBase.Click
        ' A GRN number is required. DashBoardSelect then opens with rd22 checked, and the number
        ' is copied into both its grn field and its gr control.
        If grnNo.Text = "" Then
            MsgBox("Empty GRN No.")
            Exit Sub
        End If
        Dim ees As New DashBoardSelect
        ees.rd22.Checked = True
        ees.grn = grnNo.Text
        ees.gr.Text = grnNo.Text
        ees.Show()
    End Sub

    ''' <summary>
    ''' Narrows the commodity list to names containing the typed text. For example, "abc" becomes
    ''' the pattern "%abc%", and empty text gives "%%", which matches every non-null commodity. The
    ''' list is then dropped down to show the matches.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rr As String
        rr = cnam1.Text
        st = "select distinct Commodity from CommoLocation  where Commodity  like ? order by 1"
        st = "select distinct Commodity from PurchaseItem  where Commodity  like ? order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ' The OLE DB provider takes % as its LIKE wildcard, and the positional ? parameter carries
        ' the typed text as a value rather than as part of the SQL.
        adp.SelectCommand.Parameters.AddWithValue("?", "%" & rr & "%")
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam1.Items.Clear()
        For co As Integer = 0 To r - 1
            cnam1.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
        Next
        cnam1.DroppedDown = True
    End Sub

    Private Sub cnam1_Click(sender As Object, e As EventArgs) Handles cnam1.Click

    End Sub

    Private Sub cnam1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cnam1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Restores the full commodity list after a search has narrowed it.
    ''' </summary>
    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click
        st = "select distinct Commodity from CommoLocation order by 1"
        st = "select distinct Commodity from PurchaseItem order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam1.Items.Clear()
        For co As Integer = 0 To r - 1
            cnam1.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Builds an item ledger for the commodity in cnam1. It fills PurchaseTemp from purchases,
    ''' issues and issue returns, computes running totals in memory, rewrites the table and opens
    ''' RepotPRINT on it.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        If cnam1.Text = "" Then
            MsgBox("Empty Item.")
            Exit Sub
        End If
        Dim ds As New DataSet
        Try
            ' Opens the connection only if it is closed. The Finally block closes it on every
            ' path, including failures.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' PurchaseTemp is emptied first so the ledger holds only this commodity's rows.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Purchases become receipt rows, with quantities summed per purchase, date, buyer,
            ' reference and unit. Access's & operator builds Rece_No as "Pur.No-" followed by the
            ' PurchaseId.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
            & " select Purchase_Date, 'Pur.No-'&m.PurchaseId, Buyer, RefNo, Unit, sum(Qty) " _
            & " from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId and Commodity=? group by Purchase_Date, Buyer, RefNo,Unit,m.PurchaseId " _
            & " order by cdate(Purchase_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.ExecuteNonQuery()

            ' Issues fill the issue columns instead. ApprovedBy and ApprovedDate are stored in
            ' Issue_Flat and Issue_Floor.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty, Issue_Flat, Issue_Floor) " _
            & " select Issue_Date, 'Iss.No-'&m.Issue_Id, IssueToProject, RefNo, Unit, sum(Qty), ApprovedBy, ApprovedDate " _
            & " from Issue_Master m, Issue_Item i where m.Issue_Id=i.Issue_Id and Commodity=? group by Issue_Date, IssueToProject, RefNo, Unit, ApprovedBy, ApprovedDate,m.Issue_Id " _
            & " order by cdate(Issue_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.ExecuteNonQuery()

            ' Issue returns are written into the receipt columns, so in the totals below they add
            ' to stock just as purchases do. ApprovedDate is stored in Rece_Desc.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
            & " select Return_Date, 'Ret.Iss.No-'&m.Return_Id, ApprovedDate, RefNo, Unit, sum(Qty) " _
            & " from Issue_MasterRetu m, Issue_ItemRetu i where m.Return_Id=i.Return_Id and Commodity=? group by Return_Date, ApprovedDate, RefNo, Unit,m.Return_Id " _
            & " order by cdate(Return_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            cmd.ExecuteNonQuery()

            'sorting

            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            ' Rows are read back ordered by date, with cdate converting the stored value, and ties
            ' on the same date fall back to SLNO.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            Dim rowCount As Integer = adp.Fill(ds, "cha")

            ' A VB array bound is the upper index, so this array has rowCount + 1 elements. Only
            ' the first rowCount are filled and written back.
            Dim ll(rowCount) As ledg
            For co As Integer = 0 To rowCount - 1
                ' Each element is reset to its default value before its fields are filled from the
                ' row.
                ll(co) = Nothing
                ll(co).fd0 = ds.Tables("cha").Rows(co).Item(0).ToString
                ll(co).fd1 = ds.Tables("cha").Rows(co).Item(1).ToString
                ll(co).fd2 = ds.Tables("cha").Rows(co).Item(2).ToString
                ll(co).fd3 = ds.Tables("cha").Rows(co).Item(3).ToString
                ll(co).fd4 = ds.Tables("cha").Rows(co).Item(4).ToString
                ' Columns 5 and 10 go through Val, so blank or non-numeric text becomes 0, and are
                ' then formatted to three decimals; for example, 12.5 becomes "12.500".
                ll(co).fd5 = Format(Val(ds.Tables("cha").Rows(co).Item(5).ToString), "0.000")
                ll(co).fd6 = ds.Tables("cha").Rows(co).Item(6).ToString
                ll(co).fd7 = ds.Tables("cha").Rows(co).Item(7).ToString
                ll(co).fd8 = ds.Tables("cha").Rows(co).Item(8).ToString
                ll(co).fd9 = ds.Tables("cha").Rows(co).Item(9).ToString
                ll(co).fd10 = Format(Val(ds.Tables("cha").Rows(co).Item(10).ToString), "0.000")
                ll(co).fd11 = ds.Tables("cha").Rows(co).Item(11).ToString
                ll(co).fd12 = ds.Tables("cha").Rows(co).Item(12).ToString
                ll(co).fd13 = ds.Tables("cha").Rows(co).Item(13).ToString
                ll(co).fd14 = ds.Tables("cha").Rows(co).Item(14).ToString
                ll(co).fd15 = ds.Tables("cha").Rows(co).Item(15).ToString
                ll(co).fd16 = ds.Tables("cha").Rows(co).Item(16).ToString
                ll(co).fd17 = ds.Tables("cha").Rows(co).Item(17).ToString
            Next

            ' Running totals: fd6 accumulates fd5, fd11 accumulates fd10, and fd12 is their
            ' difference. With numeric values, a receipt of 10 followed by an issue of 4 gives row
            ' 0 fd6 = 10, fd11 = 0, fd12 = 10, and row 1 fd6 = 10, fd11 = 4, fd12 = 6. Row 0
            ' starts from its own column 6 and 11 values rather than from a previous row.
            For v As Integer = 0 To rowCount - 1
                If v = 0 Then
                    ll(v).fd6 = ll(v).fd6 + ll(v).fd5
                Else
                    ll(v).fd6 = ll(v - 1).fd6 + ll(v).fd5
                End If
                If v = 0 Then
                    ll(v).fd11 = ll(v).fd11 + ll(v).fd10
                Else
                    ll(v).fd11 = ll(v - 1).fd11 + ll(v).fd10
                End If
                ll(v).fd12 = ll(v).fd6 - ll(v).fd11
            Next

            ' The totals exist only in memory, so the table is cleared and rewritten with the
            ' computed rows.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For v As Integer = 0 To rowCount - 1
                ' OLE DB binds ? parameters by position, so the 18 values must follow the table's
                ' column order, starting with fd0.
                st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                For Each fieldValue As Object In New Object() {ll(v).fd0, ll(v).fd1, ll(v).fd2, ll(v).fd3, ll(v).fd4, ll(v).fd5, ll(v).fd6, ll(v).fd7, ll(v).fd8, ll(v).fd9, ll(v).fd10, ll(v).fd11, ll(v).fd12, ll(v).fd13, ll(v).fd14, ll(v).fd15, ll(v).fd16, ll(v).fd17}
                    cmd.Parameters.AddWithValue("?", fieldValue)
                Next
                cmd.ExecuteNonQuery()
            Next

            ' With no WHERE clause, every row's Note1 is set to the commodity name for the report
            ' to carry.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam1.Text)
            r = cmd.ExecuteNonQuery()
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            ' The report query and the report kind "itemLedger" are placed in the shared stPrint
            ' and Type values before RepotPRINT is created and shown.
            stPrint = st
            Type = "itemLedger"
            Dim obj As New RepotPRINT
            'PRINTING
            obj.Show()
        Catch ex As Exception
            ' Any failure at any step shows this message. PurchaseTemp may then be left holding
            ' only the rows written before the failure.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


End Class
