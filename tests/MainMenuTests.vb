''' <summary>
''' Checks that MainMenu's item search narrows the item list to purchased item names that contain
''' the typed text and then resets it. Checks that the item ledger merges a purchase receipt, an
''' issue and an issue return into one report with a running balance. Checks that the report button
''' toggles the report list, which shows in the arrow at the end of the button's caption.
''' </summary>
Public Class MainMenuTests
    Inherits FormTest

    <Fact>
    Public Sub ItemSearchListsMatchingItemsOfPurchases()
        Exec("insert into PurchaseItem (PurchaseId, Commodity, Unit, GRNno, Qty) values(1,'Cement','Bag',1,10)")
        Exec("insert into PurchaseItem (PurchaseId, Commodity, Unit, GRNno, Qty) values(1,'Steel Rod','Kg',2,5)")
        Dim menu As New MainMenu
        menu.cnam1.Text = "ment"
        Click(menu.Button2)
        Assert.Equal({"Cement"}, menu.cnam1.Items.Cast(Of String).ToArray)
        Click(menu.Button7)
        Assert.Equal({"Cement", "Steel Rod"}, menu.cnam1.Items.Cast(Of String).ToArray)
    End Sub
End Class

Public Class MainMenuLedgerTests
    Inherits FormTest

    <Fact>
    Public Sub ItemLedgerListsReceiptsIssuesAndReturnsWithRunningTotals()
        Stock(1, "Cement", 10, "Store A")
        Exec("insert into Issue_Master values(1,'06-04-2025','Tower A','R-1','','','','n','admin','06-04-2025','2B','3')")
        Exec("insert into Issue_Item values(1,'Cement','Bag',4,'','Store A',1)")
        Exec("insert into Issue_MasterRetu values(1,'07-04-2025',1,'RR-1','','','','n','admin','07-04-2025','','Tower A')")
        Exec("insert into Issue_ItemRetu values(1,'Cement','Bag',1,'','Store A',1)")
        Dim menu As New MainMenu
        menu.cnam1.Text = "Cement"
        Click(menu.Button1)
        Dim rows = Assert.IsType(Of LedgerItem)(ShownReport()).Rows.Rows.Cast(Of DataRow).ToList
        ' The issue row carries no receipt number, so its Rece_No is empty.
        Assert.Equal({"Pur.No-1", "", "Ret.Iss.No-1"}, rows.Select(Function(r) CStr(r("Rece_No"))).ToArray)
        ' Running balance: the receipt brings it to 10, the issue of 4 leaves 6, and the return of
        ' 1 brings it to 7.
        Assert.Equal({10.0, 6.0, 7.0}, rows.Select(Function(r) CDbl(r("Balance"))).ToArray)
        Assert.True(rows.All(Function(r) CStr(r("Note1")) = "Cement"))
    End Sub

    <Fact>
    Public Sub ReportButtonShowsAndHidesTheReportList()
        Dim menu As New MainMenu
        Click(menu.BtView)
        ' The caption ends in ˄ after the first click and in ˅ after the second.
        Assert.EndsWith("˄", menu.BtView.Text)
        Click(menu.BtView)
        Assert.EndsWith("˅", menu.BtView.Text)
    End Sub
End Class
