''' <summary>The PO, purchase and purchase return reports that MainMenu's report list opens.</summary>
Public Class PurchaseReportTests
    Inherits FormTest

    ''' <summary>
    ''' Inserts a purchase header and one line into the normal tables, or into the return tables
    ''' when table is "Retu"; GRNno equals id, PO_NO is 0, and Amount and NetAmt are qty × 10.
    ''' </summary>
    Private Shared Sub Purchase(id As Integer, day As String, buyer As String, item As String, qty As Double, table As String)
        Exec("insert into PurchaseMaster" & table & " (PurchaseId, Purchase_Date, Buyer, PO_NO) values(" & id & ",'" & day & "','" & buyer & "',0)")
        Exec("insert into PurchaseItem" & table & " (PurchaseId, Commodity, Unit, GRNno, Qty, Amount, NetAmt) values(" & id & ",'" & item & "','Bag'," & id & "," & qty & "," & qty * 10 & "," & qty * 10 & ")")
    End Sub

    ''' <summary>
    ''' The report list is opened with BtView before one of its buttons is clicked, and the chosen
    ''' button must have opened exactly one form of type T.
    ''' </summary>
    Private Function OpenFromMenu(Of T As Form)(button As Func(Of MainMenu, Button)) As T
        Dim menu As New MainMenu
        Click(menu.BtView)
        Click(button(menu))
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    <Fact>
    Public Sub PoReportListsPOsOfAPeriodAVendorOrAnItem()
        Exec("insert into Material_PO_Master (PO_NO, PO_DATE, Vendor, DeliverSite) values(1,'05-03-2025','XYZ Steel','Site B')")
        Exec("insert into Material_PO_Master (PO_NO, PO_DATE, Vendor, DeliverSite) values(2,'05-04-2025','ABC Traders','Site B')")
        Exec("insert into Material_PO_Item (PO_NO, Commodity, Qty) values(1,'Steel',10)")
        Exec("insert into Material_PO_Item (PO_NO, Commodity, Qty) values(2,'Cement',20)")
        Dim f = OpenFromMenu(Of Material_POReport)(Function(m) m.Bt1)
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        Click(f.Period)
        ' April holds only PO 2, so the count is 1 and the vendor is ABC Traders.
        Assert.Equal("1", f.co.Text)
        Assert.Equal("ABC Traders", f.dg1.Rows(0).Cells("Vendor").Value)
        f.dp1.Text = "01-01-2025"
        f.woVen.Text = "XYZ Steel"
        ' Starting from January, vendor XYZ Steel reaches PO 1 from March and its Steel line.
        Click(f.repo_supl)
        Assert.Equal("Steel", f.dg1.Rows(0).Cells("Commodity").Value)
        f.poItem.Text = "Bricks"
        Click(f.itemBase)
        ' No PO has Bricks, so the no-data message is the only message.
        Assert.Equal({"No Data Found."}, Messages)
    End Sub

    <Fact>
    Public Sub PurchaseReportShowsLinesOfAPeriodAndVendorAndTheItemSummary()
        Purchase(1, "05-03-2025", "XYZ Steel", "Steel", 10, "")
        Purchase(2, "05-04-2025", "ABC Traders", "Cement", 20, "")
        Purchase(3, "06-04-2025", "XYZ Steel", "Cement", 5, "")
        Dim f = OpenFromMenu(Of PurchaseRiceReport)(Function(m) m.Bt2)
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.cBuy.Text = "XYZ Steel"
        ' The only April purchase from XYZ Steel is purchase 3.
        Click(f.allItem)
        Dim lines = Assert.IsType(Of PurchNew)(ShownReport()).Rows
        Assert.Equal(3, lines.Rows.Cast(Of DataRow).Single()("PurchaseId"))
        f.cBuy.Text = ""
        ' With the vendor cleared, the April summary has a single Cement row of 20 + 5 = 25; the
        ' Steel purchase from March lies outside the period.
        Click(f.summ)
        Dim summary = Assert.IsType(Of PurchNewSumm)(ShownReport()).Rows
        Assert.Equal(25.0, summary.Rows.Cast(Of DataRow).Single()("Qty"))
        f.comm.Text = "Bricks"
        Click(f.summ)
        Assert.Equal({"No Data Found."}, Messages)
    End Sub

    <Fact>
    Public Sub PurchaseReturnReportReadsTheReturnTables()
        Purchase(1, "05-04-2025", "XYZ Steel", "Steel", 10, "")
        Purchase(1, "07-04-2025", "XYZ Steel", "Steel", 2, "Retu")
        Dim f = OpenFromMenu(Of PurchaseReturnReport)(Function(m) m.Bt6)
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "30-04-2025"
        f.comm.Text = "Steel"
        Click(f.allItem)
        Dim lines = Assert.IsType(Of PurchNewRetu)(ShownReport()).Rows
        ' Only the 2 returned bags are reported, not the 10 purchased, because this report reads
        ' the return tables.
        Assert.Equal(2.0, lines.Rows.Cast(Of DataRow).Single()("Qty"))
        Click(f.summ)
        Assert.IsType(Of PurchNewSummRetu)(ShownReport())
    End Sub
End Class
