''' <summary>The stock register StockReg, over purchases, issues and transfers.</summary>
Public Class StockRegisterTests
    Inherits FormTest

    ''' <summary>
    ''' Seeds the Cement and Steel purchases at Store A, then one issue of 4 Cement from Store A and
    ''' one transfer of 2 Cement to Site B. The tests below check balances derived from these rows.
    ''' </summary>
    Private Function Register() As StockReg
        Stock(1, "Cement", 10, "Store A", 350)
        Stock(2, "Steel", 8, "Store A", 60)
        Exec("insert into CommoLocation values('Store A','Cement',0,'01-04-2025','Bag',350,9,9,0)")
        Exec("insert into Issue_Master values(1,'06-04-2025','Tower A','R-1','','','','n','admin','06-04-2025','','')")
        Exec("insert into Issue_Item values(1,'Cement','Bag',4,'','Store A',1)")
        Exec("insert into SiteToSiteMaster values(1,'08-04-2025','Store A','T-1','','','','n','admin','08-04-2025','','')")
        Exec("insert into SiteToSiteItem values(1,'Cement','Bag',2,'','Site B',1)")
        Dim f As New StockReg
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Skips the grid's new-row placeholder, so the array holds only data rows and its length
    ''' equals the row count.
    ''' </summary>
    Private Shared Function Column(grid As DataGridView, name As String) As Object()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(name).Value).ToArray
    End Function

    <Fact>
    Public Sub DetailsShowTheBalancePerGrnAndLocationOfAnItemAndRefreshClearsThem()
        Dim f = Register()
        f.cnam.Text = "Cement"
        f.God.Text = "NA"
        Click(f.details)
        Assert.Equal({"Site B", "Store A"}, Column(f.dg1, "Location").Cast(Of String).ToArray)
        ' Store A keeps 10 - 4 issued - 2 moved = 4 Cement, and Site B holds the 2 moved there.
        Assert.Equal({2.0, 4.0}, Column(f.dg1, "BalanceQty").Cast(Of Double).ToArray)
        ' Button4 acts as a refresh: it clears the item box and empties the grid.
        Click(f.Button4)
        Assert.Equal("", f.cnam.Text)
        Assert.Equal(0, f.dg1.Rows.Count)
    End Sub

    <Fact>
    Public Sub SummaryTotalsEachItemPerSite()
        Dim f = Register()
        f.cnam.Text = "NA"
        f.God.Text = "Store A"
        Click(f.summery)
        Assert.Equal({"Cement", "Steel"}, Column(f.dg1, "Commodity").Cast(Of String).ToArray)
        ' Steel has no issue or transfer, so its whole purchase of 8 remains.
        Assert.Equal({4.0, 8.0}, Column(f.dg1, "Balance").Cast(Of Double).ToArray)
    End Sub

    <Fact>
    Public Sub StockValuationValuesEachGrnsStockAtAllItsLocations()
        Dim f = Register()
        f.cnam.Text = "NA"
        f.God.Text = "NA"
        Click(f.Button1)
        Dim lines = Assert.IsType(Of StockAmountGRN)(ShownReport()).Rows.Rows.Cast(Of DataRow)
        ' Expected pairs: Cement 6 (4 + 2) × 350 = 2100, then Steel 8 × 60 = 480.
        Assert.Equal({6.0, 2100.0, 8.0, 480.0}, lines.SelectMany(Function(r) {CDbl(r("Qty")), CDbl(r("Amount"))}).ToArray)
        ' Path.Combine returns its second argument when that argument is rooted, so this checks
        ' the absolute D: path, not a file in Folder.
        Assert.True(IO.File.Exists(Path.Combine(Folder, "D:\ZALBERA-StockReport.pdf")))
    End Sub

    <Fact>
    Public Sub ExportsToExcelAndSumsSelectedCells()
        Dim f = Register()
        f.cnam.Text = "NA"
        f.God.Text = "Store A"
        Click(f.details)
        Click(f.exp_excel)
        ' The export lands in the current directory, which FormTest set to Folder.
        Assert.Contains("Steel", IO.File.ReadAllText(Path.Combine(Folder, "report.xls")))
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells("BalanceQty").Selected = True
        f.dg1.Rows(1).Cells("BalanceQty").Selected = True
        Click(f.dgSum)
        ' The two selected BalanceQty cells are Cement 4 and Steel 8, so the sum is 12.
        Assert.EndsWith("= 12", Application.OpenForms.OfType(Of Sum_Display).Single.t1.Text)
    End Sub
End Class
