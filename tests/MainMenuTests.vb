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
