''' <summary>The goods-received form PurchaseRice, dated before the expiry check's cut-off.</summary>
Public Class PurchaseTests
    Inherits FormTest

    ''' <summary>
    ''' Starts a purchase without a PO, with rd22 both checked and clicked so that its click handler
    ''' runs, then saves the header with RefNo "R-" followed by the supplier and returns the open
    ''' form.
    ''' </summary>
    Private Function DirectPurchase(supplier As String) As PurchaseRice
        Dim p As New PurchaseRice
        p.Show()
        p.cdat.Text = "10-04-2025"
        p.rd22.Checked = True
        Click(p.rd22)
        p.cBuy.Text = supplier
        p.RefNo.Text = "R-" & supplier
        p.invDetail.Text = "CH-1"
        Click(p.saveMaster)
        Return p
    End Function

    ''' <summary>
    ''' The amount box is filled here as qty × rate, e.g. 10 × 350 = 3500; Val turns a blank
    ''' quantity into 0.
    ''' </summary>
    Private Shared Sub AddLine(p As PurchaseRice, item As String, qty As String, rate As String, location As String)
        p.comm.Text = item
        p.uni.Text = "Bag"
        p.qt.Text = qty
        p.rat.Text = rate
        p.amt.Text = CStr(Val(qty) * Val(rate))
        p.TyNa.Text = location
        Click(p.bsave_1)
    End Sub

    <Fact>
    Public Sub DirectPurchaseSavesLinesEachWithItsOwnGrnNumber()
        Dim p = DirectPurchase("ABC Traders")
        Assert.False(p.saveMaster.Visible)
        AddLine(p, "Cement", "10", "350", "Store A")
        AddLine(p, "Steel", "4", "60", "Site B")
        Dim lines = Query("select Commodity,GRNno,Location,NetAmt from PurchaseItem where PurchaseId=1 order by GRNno")
        Assert.Equal({"Cement", "Steel"}, lines.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
        ' GRN numbers follow save order: 1 for Cement and 2 for Steel.
        Assert.Equal({1, 2}, lines.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(1))).ToArray)
        Assert.Equal("Site B", lines.Rows(1)(2))
        ' Totals: 10 + 4 = 14 units and 3500 + 240 = 3740.
        Assert.Equal("14.000", p.totQ.Text)
        Assert.Equal("3740.00", p.totB.Text)
        ' A direct purchase is saved with PO_NO 0.
        Assert.Equal("ABC Traders", Query("select Buyer from PurchaseMaster where PurchaseId=1 and PO_NO=0").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub APickedLineShowsItsIgstAmountAsSaved()
        Dim p = DirectPurchase("ABC Traders")
        p.IGSTrat.Text = "18"
        ' 120 × 62 = 7440, and 18% of that is 1339.20; the typed amount is stored, and reloading
        ' the line shows it without the trailing zero.
        p.IGSTamt.Text = "1339.20"
        AddLine(p, "Steel", "120", "62", "Store A")
        Assert.Equal(1339.2, CDbl(Query("select iGSTAmt from PurchaseItem").Rows(0)(0)))
        DoubleClick(p.dg1, 0)
        Assert.Equal("1339.2", p.IGSTamt.Text)
    End Sub

    <Fact>
    Public Sub ALineKeepsThePaiseOfItsNetAmount()
        Dim p = DirectPurchase("ABC Traders")
        p.IGSTamt.Text = "18.09"
        AddLine(p, "Steel", "2.5", "40.2", "Store A")
        ' 2.5 × 40.2 = 100.50, plus 18.09 IGST, gives 118.59 with the paise kept.
        Assert.Equal(118.59, CDbl(Query("select NetAmt from PurchaseItem").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ALineWithoutQuantityIsRefused()
        Dim p = DirectPurchase("ABC Traders")
        AddLine(p, "Cement", "", "350", "Store A")
        ' A blank quantity is refused before anything is written.
        Assert.Equal({" Empty Field Data."}, Messages)
        Assert.Equal(0, Query("select * from PurchaseItem").Rows.Count)
    End Sub

    <Fact>
    Public Sub PoBasedPurchaseTakesThePoHeaderAndLines()
        Exec("insert into Material_PO_Master values(5,'01-04-2025','XYZ Steel','Kolkata','','','','','','Site B','','','','','','','PO-REF','','n','admin','01-04-2025')")
        Exec("insert into Material_PO_Item values(5,'Steel','Kg',100,60,6000,'Site B','',9,9,0,540,540,0)")
        Dim p As New PurchaseRice
        p.Show()
        ' The PO radio is clicked before it is checked; choosing PO 5 then fills the supplier and
        ' reference from the PO header.
        Click(p.rd11)
        p.rd11.Checked = True
        p.po_no.SelectedItem = "5"
        Assert.Equal("XYZ Steel", p.cBuy.Text)
        Assert.Equal("PO-REF", p.RefNo.Text)
        p.cdat.Text = "10-04-2025"
        Click(p.saveMaster)
        p.comm.SelectedItem = "Steel"
        ' Picking Steel fills in the PO line's quantity of 100.
        Assert.Equal("100", p.qt.Text)
        p.TyNa.Text = "Site B"
        Click(p.bsave_1)
        Assert.Equal(5, Query("select PO_NO from PurchaseMaster where PurchaseId=1").Rows(0)(0))
        ' 100 × 60 = 6000, plus the PO line's 540 CGST and 540 SGST, gives 7080.
        Assert.Equal(7080.0, Query("select NetAmt from PurchaseItem where PurchaseId=1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub StepsBetweenPurchasesAndDeletesALineThenThePurchase()
        AddLine(DirectPurchase("First"), "Cement", "10", "350", "Store A")
        Dim p = DirectPurchase("Second")
        AddLine(p, "Cement", "2", "350", "Store A")
        AddLine(p, "Steel", "3", "60", "Store A")
        Click(p.new_inv)
        p.cNo.Text = "2"
        ' Stepping down from a typed 2 loads purchase 1, which was a direct purchase, so rd22
        ' comes back checked.
        Click(p.downMemo)
        Assert.Equal("First", p.cBuy.Text)
        Assert.True(p.rd22.Checked)
        Click(p.upMemo)
        Assert.Equal("Second", p.cBuy.Text)
        Assert.Equal("No.=2", p.co.Text)
        ' OnCellDoubleClick is protected, so it is invoked through reflection after CurrentCell is
        ' set; row 1 is Steel, with GRN 3 because purchase 1's line took GRN 1.
        p.dg1.CurrentCell = p.dg1.Rows(1).Cells(1)
        Dim dbl = GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        dbl.Invoke(p.dg1, {New DataGridViewCellEventArgs(1, 1)})
        Assert.Equal("3", p.grnNo.Text)
        Click(p.delete_item)
        Assert.Equal("No.=1", p.co.Text)
        Click(p.cDELETE)
        Assert.Equal(0, Query("select * from PurchaseItem where PurchaseId=2").Rows.Count)
        Assert.Equal(0, Query("select * from PurchaseMaster where PurchaseId=2").Rows.Count)
        ' Once purchase 2 is gone, the number box shows 2 again.
        Assert.Equal("2", p.cNo.Text)
    End Sub

    <Fact>
    Public Sub PrintsTheGrnToTheReportViewer()
        Dim p = DirectPurchase("ABC Traders")
        AddLine(p, "Cement", "10", "350", "Store A")
        AddLine(p, "Steel", "4", "60", "Site B")
        Click(p.print)
        Dim report = Assert.IsType(Of PurchaseGRN)(ShownReport())
        ' There is one report row per line, each carrying the header's buyer, and column 23 of the
        ' second row holds 2.
        Assert.Equal(2, report.Rows.Rows.Count)
        Assert.Equal("ABC Traders", report.Rows.Rows(0)("Buyer"))
        Assert.Equal(2, report.Rows.Rows(1)(23))
    End Sub

    <Fact>
    Public Sub FinalAmountAndUpdateAddTheTcsToTheGrandTotal()
        Dim p = DirectPurchase("ABC Traders")
        AddLine(p, "Cement", "10", "350", "Store A")
        p.OtherAmt1.Text = "50"
        Click(p.fAmt)
        ' The final amount is 3500 plus the 50 other charge, which is 3550.00.
        Assert.Equal("3550.00", p.fAmt.Text)
        p.tcsRat.Text = "1"
        Click(p.updat)
        Assert.Contains(" Successfully Updated.", Messages)
        ' A TCS rate of 1 on 3550 adds 35.50, giving 3585.50; the rate is stored in
        ' OtherChargeAmt2 and the TCS in OtherChargeAmt3.
        Assert.Equal("3585.50", p.GTOT.Text)
        Dim head = Query("select NetAmount, OtherChargeAmt2, OtherChargeAmt3 from PurchaseMaster where PurchaseId=1").Rows(0)
        Assert.Equal({3585.5, 1.0, 35.5}, head.ItemArray.Cast(Of Double).ToArray)
        Assert.Equal("R-ABC Traders", Query("select RefNo from PurchaseMaster where PurchaseId=1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AWrongTcsRateIsRefusedAndThePurchaseKeepsItsHeader()
        Dim p = DirectPurchase("ABC Traders")
        AddLine(p, "Cement", "10", "350", "Store A")
        Click(p.fAmt)
        p.tcsRat.Text = "one"
        Click(p.updat)
        ' A non-numeric rate gives only the error message, and the saved header stays unchanged.
        Assert.Equal({"Wrond Data Input."}, Messages)
        Assert.Equal("ABC Traders", Query("select Buyer from PurchaseMaster where PurchaseId=1").Rows(0)(0))
    End Sub
End Class
