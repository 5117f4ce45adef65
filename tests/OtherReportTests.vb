''' <summary>The damage, issue return and transfer reports.</summary>
Public Class OtherReportTests
    Inherits FormTest

    ''' <summary>
    ''' The first day of the previous month; for example, on 15 May it is 1 April. Tests date
    ''' entries a few days after it so that they fall in last month.
    ''' </summary>
    Private Shared ReadOnly LastMonth As Date = New Date(Now.Year, Now.Month, 1).AddMonths(-1)

    ''' <summary>
    ''' Writes damage header id and one line for qty of item at Store A, both dated day; the values
    ''' are joined straight into the SQL text.
    ''' </summary>
    Private Shared Sub Damaged(id As Integer, day As String, item As String, qty As Double)
        Exec("insert into Issue_MasterDamage values(" & id & ",'" & day & "','Damage','D-" & id & "','','','','n','admin','" & day & "','','')")
        Exec("insert into Issue_ItemDamage values(" & id & ",'" & item & "','Bag'," & qty & ",'','Store A',1)")
    End Sub

    ''' <summary>
    ''' Writes issue return id as one Cement line at Store A, with the site in the header's last
    ''' column.
    ''' </summary>
    Private Shared Sub Returned(id As Integer, day As String, site As String, qty As Double)
        Exec("insert into Issue_MasterRetu values(" & id & ",'" & day & "',1,'RR-" & id & "','','','','n','admin','" & day & "','','" & site & "')")
        Exec("insert into Issue_ItemRetu values(" & id & ",'Cement','Bag'," & qty & ",'','Store A',1)")
    End Sub

    ''' <summary>
    ''' Writes transfer id of qty Cement from Store A to toSite.
    ''' </summary>
    Private Shared Sub Transferred(id As Integer, day As String, toSite As String, qty As Double)
        Exec("insert into SiteToSiteMaster values(" & id & ",'" & day & "','Store A','T-" & id & "','','','','n','admin','" & day & "','','')")
        Exec("insert into SiteToSiteItem values(" & id & ",'Cement','Bag'," & qty & ",'','" & toSite & "',1)")
    End Sub

    ''' <summary>
    ''' The expected monthly export path: the name, then last month's first day in dd-MM-yyyy, e.g.
    ''' NBC-DamageReport-01-04-2025.pdf when LastMonth is 1 April.
    ''' </summary>
    Private Function MonthlyFile(name As String) As String
        Return Path.Combine(Folder, "D:\" & name & "-" & LastMonth.ToString("dd-MM-yyyy") & ".pdf")
    End Function

    <Fact>
    Public Sub DamageReportWritesLastMonthAndReportsAPeriodAtPurchaseValue()
        Stock(1, "Cement", 10, "Store A", 350)
        Damaged(1, LastMonth.AddDays(2).ToString("dd-MM-yyyy"), "Cement", 2)
        Damaged(2, "05-04-2025", "Cement", 1)
        Dim f As New ShortageDamageReport
        f.Show()
        ' Opening the form is enough to write last month's damage file, which is expected to have
        ' two lines.
        Assert.Equal(2, IO.File.ReadAllLines(MonthlyFile("NBC-DamageReport")).Length)
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.poItem.Text = "Cement"
        Click(f.itemBase)
        Dim line = Assert.IsType(Of ShortageALLprint)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        ' One damaged bag at the purchase rate of 350 gives 350.00, with 63.00 beside it and 413
        ' in Remark, which is 350 + 63.
        Assert.Equal({"350.00", "63.00", "413"}, {line("RefNo"), line("Vehicle"), line("Remark")})
        ' Widening the end date to today brings the last-month entry into the period too, so both
        ' damage entries are reported.
        f.dp2.Value = Now
        Click(f.Period)
        Assert.Equal(2, ShownReport().Rows.Rows.Count)
    End Sub

    <Fact>
    Public Sub DamageReportStepsExportsAndSums()
        Damaged(1, "05-04-2025", "Cement", 2)
        Damaged(2, "06-04-2025", "Steel", 1.5)
        Dim f As New ShortageDamageReport
        f.Show()
        Click(f.cno)
        f.cno.SelectedIndex = 0
        Click(f.upMemo)
        Assert.Equal("D-2", f.RefNo.Text)
        ' A non-numeric number is left as typed when stepping from it, as the next assert shows.
        f.cno.Text = "two"
        Click(f.downMemo)
        Click(f.upMemo)
        Assert.Equal("two", f.cno.Text)
        ' The export writes report.xls into the test folder, and the Steel line must appear in it.
        Click(f.exp_excel)
        Assert.Contains("Steel", IO.File.ReadAllText(Path.Combine(Folder, "report.xls")))
        f.dg1.ClearSelection()
        ' Cell 5 of the first row holds the 1.5 quantity, so dgSum's Sum_Display must end with
        ' that sum.
        f.dg1.Rows(0).Cells(5).Selected = True
        Click(f.dgSum)
        Assert.EndsWith("= 1.5", Application.OpenForms.OfType(Of Sum_Display).Single.t1.Text)
        ' After new_inv, stepping down from a typed 2 loads entry 1.
        Click(f.new_inv)
        f.cno.Text = "2"
        Click(f.downMemo)
        Assert.Equal("D-1", f.RefNo.Text)
    End Sub

    <Fact>
    Public Sub IssueReturnReportsTheDefaultPeriodAndASite()
        Stock(1, "Cement", 10, "Store A", 350)
        Returned(1, "02-03-2025", "Tower A", 2)
        Returned(2, "05-04-2025", "Tower B", 1)
        Dim f As New IssueReportRetu
        f.Show()
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.sit.Text = "NA"
        f.poItem.Text = "NA"
        ' With site and item both set to NA, only the April return of 1 bag at Tower B comes back,
        ' with its site in ApprovedDate and its value of 350.00 in RefNo.
        Click(f.Period)
        Dim line = Assert.IsType(Of IssueALLprintRetu)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal("Tower B", line("ApprovedDate"))
        Assert.Equal("350.00", line("RefNo"))
        f.sit.Text = "Tower A"
        ' UptoDate for Tower A picks up the March return of 2 bags that the April period left out.
        Click(f.UptoDate)
        Assert.Equal(2.0, ShownReport().Rows.Rows.Cast(Of DataRow).Single()("Qty"))
    End Sub

    <Fact>
    Public Sub IssueReturnReportStepsAndSums()
        Returned(1, "05-04-2025", "Tower A", 2)
        Returned(2, "06-04-2025", "Tower B", 1.5)
        Dim f As New IssueReportRetu
        f.Show()
        Click(f.cno)
        f.cno.SelectedIndex = 0
        Click(f.upMemo)
        Assert.Equal("RR-2", f.RefNo.Text)
        Click(f.exp_excel)
        ' As with the damage form, the export must contain the returned item and the sum must end
        ' with the selected 1.5.
        Assert.Contains("Cement", IO.File.ReadAllText(Path.Combine(Folder, "report.xls")))
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells(5).Selected = True
        Click(f.dgSum)
        Assert.EndsWith("= 1.5", Application.OpenForms.OfType(Of Sum_Display).Single.t1.Text)
    End Sub

    <Fact>
    Public Sub TransferReportStepsReportsAPeriodPerDestinationAndSums()
        Stock(1, "Cement", 10, "Store A", 350)
        Transferred(1, "05-04-2025", "Site B", 2)
        Transferred(2, "06-04-2025", "Site C", 1.5)
        Dim f As New SiteToSiteTransferReport
        f.Show()
        Click(f.cno)
        f.cno.SelectedIndex = 0
        Click(f.upMemo)
        Assert.Equal("T-2", f.RefNo.Text)
        Click(f.exp_excel)
        Assert.Contains("Site C", IO.File.ReadAllText(Path.Combine(Folder, "report.xls")))
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells(5).Selected = True
        Click(f.dgSum)
        Assert.EndsWith("= 1.5", Application.OpenForms.OfType(Of Sum_Display).Single.t1.Text)
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.sit.Text = "Site B"
        f.poItem.Text = "NA"
        ' The April period for Site B holds only the 2-bag transfer, valued at 2 × 350 = 700.00 in
        ' RefNo.
        Click(f.Period)
        Dim line = ShownReport().Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal({"Site B", "700.00"}, {line("ToLocation"), line("RefNo")})
    End Sub

    <Fact>
    Public Sub TransferReportReportsTheIssuesOfAnItemForABlockAndBlockWise()
        Stock(1, "Cement", 10, "Store A", 350)
        ' The site name contains BLOCK-5; 3 bags are issued to it and 1 comes back through
        ' Issue_ItemReturn.
        Exec("insert into Issue_Master values(1,'05-04-2025','A EXT SITE(BLOCK-5)','R-1','','','','n','admin','','','')")
        Exec("insert into Issue_Item values(1,'Cement','Bag',3,'','Store A',1)")
        Exec("insert into Issue_ItemReturn values(1,'Cement','Bag',1,'','Store A',1)")
        Dim f As New SiteToSiteTransferReport
        f.Show()
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.poItem.Text = "Cement"
        f.sit.Text = "A EXT SITE(BLOCK-5)"
        Click(f.Button6)
        Dim line = ShownReport().Rows.Rows.Cast(Of DataRow).Single
        ' Button6 reports the 3 issued bags, valued at 3 × 350 = 1050.00.
        Assert.Equal({"Store A", "A EXT SITE(BLOCK-5)", "1050.00"}, {line("FromLocation"), line("ToLocation"), line("RefNo")})
        Click(f.Button1)
        ' Button1 reports the one returned bag, and Issue_Print is left empty afterwards.
        Assert.Equal(1.0, ShownReport().Rows.Rows.Cast(Of DataRow).Single()("Qty"))
        Assert.Equal(0, Query("select * from Issue_Print").Rows.Count)
        Click(f.sitebase)
        ' The block-wise report puts the 3 issued bags in column BLOCK_1.
        Assert.Equal(3.0, ShownReport().Rows.Rows.Cast(Of DataRow).Single()("BLOCK_1"))
    End Sub

    <Fact>
    Public Sub IssueReturnReportWritesLastMonthsReturnsOnOpening()
        Stock(1, "Cement", 10, "Store A", 350)
        Returned(2, LastMonth.AddDays(3).ToString("dd-MM-yyyy"), "Tower A", 2)
        Dim f As New IssueReportRetu
        f.Show()
        ' Opening IssueReportRetu writes last month's returns; 2 bags at 350 appear as 700.00 on
        ' the second line.
        Dim lines = IO.File.ReadAllLines(MonthlyFile("ECC-IssueReturnReport"))
        Assert.Equal(2, lines.Length)
        Assert.Contains("700.00", lines(1))
    End Sub

    <Fact>
    Public Sub TransferReportWritesLastMonthsIssueRegisterOnOpening()
        Stock(1, "Cement", 10, "Store A", 350)
        Exec("insert into Issue_Master values(1,'" & LastMonth.AddDays(1).ToString("dd-MM-yyyy") & "','Tower A','R-1','','','','n','admin','','','')")
        Exec("insert into Issue_Item values(1,'Cement','Bag',3,'','Store A',1)")
        Dim f As New SiteToSiteTransferReport
        f.Show()
        Assert.Equal(2, IO.File.ReadAllLines(MonthlyFile("NBPL-IssueReport")).Length)
        ' Settings records the period that was written, from last month's first day to its last,
        ' e.g. 01-04-2025 To 30-04-2025.
        Assert.Equal(LastMonth.ToString("dd-MM-yyyy") & " To " & LastMonth.AddMonths(1).AddDays(-1).ToString("dd-MM-yyyy"), Query("select LastIssRepoPeriod from Settings").Rows(0)(0))
    End Sub
End Class
