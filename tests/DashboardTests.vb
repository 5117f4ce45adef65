''' <summary>The GRN-based and PO-based dashboards MainMenu opens.</summary>
Public Class DashboardTests
    Inherits FormTest

    ' GRN 1: 10 Cement at Store A, 2 returned, 3 issued, 1 issue return, 4 moved to Site B, 1 damaged.
    Private Shared Sub MovedStock()
        Stock(1, "Cement", 10, "Store A")
        ' PO number 5 lets the PO dashboard find this purchase, and the purchase header is copied
        ' into the return master table.
        Exec("update PurchaseMaster set PO_NO=5")
        Exec("insert into PurchaseMasterRetu select * from PurchaseMaster")
        Exec("insert into PurchaseItemRetu (PurchaseId,Commodity,Unit,GRNno,Qty,Location) values(1,'Cement','Bag',1,2,'Store A')")
        Exec("insert into Issue_Master values(1,'06-04-2025','Tower A','R-1','','','','n','admin','06-04-2025','','')")
        Exec("insert into Issue_Item values(1,'Cement','Bag',3,'','Store A',1)")
        Exec("insert into Issue_MasterRetu values(1,'07-04-2025',1,'RR-1','','','','n','admin','07-04-2025','','Tower A')")
        Exec("insert into Issue_ItemRetu values(1,'Cement','Bag',1,'','Store A',1)")
        Exec("insert into SiteToSiteMaster values(1,'08-04-2025','Store A','T-1','','','','n','admin','08-04-2025','','')")
        Exec("insert into SiteToSiteItem values(1,'Cement','Bag',4,'','Site B',1)")
        Exec("insert into Issue_MasterDamage values(1,'09-04-2025','Damage','D-1','','','','n','admin','09-04-2025','','')")
        Exec("insert into Issue_ItemDamage values(1,'Cement','Bag',1,'','Store A',1)")
    End Sub

    ''' <summary>
    ''' Maps each grid row's Location to its BalanceQty and skips the new-row placeholder;
    ''' ToDictionary throws if a location appears twice.
    ''' </summary>
    Private Shared Function Balances(d As DashBoardSelect) As Dictionary(Of String, Double)
        Return d.dg7.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToDictionary(Function(r) CStr(r.Cells("Location").Value), Function(r) CDbl(r.Cells("BalanceQty").Value))
    End Function

    <Fact>
    Public Sub GrnDashboardShowsEveryMovementAndTheBalancePerLocation()
        MovedStock()
        Dim menu As New MainMenu
        menu.grnNo.Text = "1"
        Click(menu.grnBase)
        Dim d = Application.OpenForms.OfType(Of DashBoardSelect).Single
        ' Each counter must read 1, matching the single record of each of the six movements that
        ' MovedStock writes.
        Assert.Equal({"1", "1", "1", "1", "1", "1"}, {d.co1.Text, d.co2.Text, d.co3.Text, d.co4.Text, d.co5.Text, d.co6.Text})
        Dim balance = Balances(d)
        ' Store A works out as 10 - 2 returned - 3 issued + 1 returned from issue - 4 moved - 1
        ' damaged = 1, and Site B holds the 4 moved there.
        Assert.Equal(1.0, balance("Store A"))
        Assert.Equal(4.0, balance("Site B"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PoDashboardListsThePurchasesOfThePoAndAGrnPickShowsItsMovements()
        MovedStock()
        Exec("update PurchaseItem set iGSTRate=18, iGSTAmt=180")
        Dim menu As New MainMenu
        ' Without a PO number the dashboard must refuse with exactly one message.
        Click(menu.poBase)
        Assert.Equal({"Empty PO No."}, Messages)
        menu.pono.Text = "5"
        Click(menu.poBase)
        Dim d = Application.OpenForms.OfType(Of DashBoardSelect).Single
        Assert.Equal("1", d.co1.Text)
        Assert.Equal({18.0, 180.0}, {d.dg1.Rows(0).Cells("iGSTRate").Value, d.dg1.Rows(0).Cells("iGSTAmt").Value})
        ' Picking GRN 1 must fill its movement counters and give Store A the same balance of 1
        ' that the GRN dashboard shows.
        d.gr.SelectedItem = "1"
        Assert.Equal("1", d.co3.Text)
        Assert.Equal(1.0, Balances(d)("Store A"))
    End Sub
End Class
