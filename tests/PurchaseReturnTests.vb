''' <summary>The purchase return form PurchaseReturn, over purchases saved as PurchaseRice saves them.</summary>
Public Class PurchaseReturnTests
    Inherits FormTest

    ''' <summary>
    ''' Writes purchase id in the column layout PurchaseRice saves: a Cement line of 10 bags at 350
    ''' (amount 3500, net 4130) and an untaxed Steel line of 4 at 60; their GRN numbers are id × 10
    ''' and id × 10 + 1.
    ''' </summary>
    Private Shared Sub SavedPurchase(id As Integer, supplier As String)
        Exec("INSERT INTO PurchaseMaster VALUES(" & id & ",'05-04-2025','" & supplier & "','Kolkata','WB01','NA','R" & id & "',0,0,'CH-" & id & "','05-04-2025','05-04-2025',0,0,'',0,'n','admin[Administrator]','05-04-2025','','')")
        Exec("insert into PurchaseItem values(" & id & ",'Cement','Bag'," & id * 10 & ",10,350,3500,9,0,315,0,4130,'Store A',9,315,'',0,0)")
        Exec("insert into PurchaseItem values(" & id & ",'Steel','Kg'," & id * 10 + 1 & ",4,60,240,0,0,0,0,240,'Site B',0,0,'',0,0)")
    End Sub

    ''' <summary>
    ''' Opens the return form from MainMenu, picks purchase 1 and saves a return header dated
    ''' 07-04-2025; each test below starts from this state.
    ''' </summary>
    Private Function OpenedWithReturnHeader() As PurchaseReturn
        SavedPurchase(1, "ABC Traders")
        Dim menu As New MainMenu
        Click(menu.Button22)
        Dim f = Application.OpenForms.OfType(Of PurchaseReturn).Single
        f.cNo.Text = "1"
        f.cdat.Text = "07-04-2025"
        Click(f.saveMaster)
        Return f
    End Function

    Private Shared Sub DoubleClickLine(grid As DataGridView, row As Integer)
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    <Fact>
    Public Sub ReturnsPartOfALineAndRefusesMoreThanIsLeft()
        Dim f = OpenedWithReturnHeader()
        Assert.Equal("ABC Traders", f.cBuy.Text)
        ' Purchase 1 has two lines, hence No.=2, and saving the header hides its button.
        Assert.Equal("No.=2", f.co.Text)
        Assert.False(f.saveMaster.Visible)
        f.comm.SelectedItem = "Cement"
        Assert.Equal("10", f.purQt.Text)
        f.qt.Text = "4"
        Click(f.bsave_1)
        Assert.Equal("4.000", f.totQ.Text)
        DoubleClickLine(f.dg1, 0)
        ' Loading the line again shows the 4 already returned and offers the 6 left of the 10.
        Assert.Equal("4", f.alrqty.Text)
        Assert.Equal("6", f.qt.Text)
        f.qt.Text = "7"
        Click(f.bsave_1)
        ' 7 is more than the 6 left, so nothing more is saved, and the single return line keeps
        ' qty 4 for GRN 10.
        Assert.Equal({"Return-Qty Higher than Purchase-Qty."}, Messages)
        Dim saved = Query("select PurchaseId,GRNno,Qty from PurchaseItemRetu").Rows.Cast(Of DataRow).Single
        Assert.Equal({1, 10}, {saved(0), saved(1)})
        Assert.Equal(4.0, saved(2))
        Assert.Equal("07-04-2025", Query("select Purchase_Date from PurchaseMasterRetu where PurchaseId=1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AReturnLineIsValuedAtItsReturnedQuantity()
        Dim f = OpenedWithReturnHeader()
        DoubleClickLine(f.dg1, 0)
        f.qt.Text = "4"
        Click(f.bsave_1)
        Dim line = Query("select Amount,GSTAmt,SGSTAmt,NetAmt from PurchaseItemRetu").Rows(0)
        ' Amounts follow the 4 returned, not the 10 purchased: 4 × 350 = 1400, 9% gives 126 in
        ' each tax column, and the net is 1652.
        Assert.Equal({1400.0, 126.0, 126.0, 1652.0}, line.ItemArray.Cast(Of Double).ToArray)
    End Sub

    <Fact>
    Public Sub AReturnLineKeepsThePaiseOfItsNetAmount()
        Dim f = OpenedWithReturnHeader()
        DoubleClickLine(f.dg1, 0)
        f.qt.Text = "0.5"
        Click(f.bsave_1)
        ' Half a bag: 175 + 15.75 + 15.75 = 206.50, with the paise kept.
        Assert.Equal(206.5, CDbl(Query("select NetAmt from PurchaseItemRetu").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub UpdateStoresTheGrandTotalAndKeepsTheRefNo()
        Dim f = OpenedWithReturnHeader()
        DoubleClickLine(f.dg1, 0)
        f.qt.Text = "4"
        Click(f.bsave_1)
        f.tcsRat.Text = "1"
        Click(f.updat)
        Assert.Equal({" Successfully Updated."}, Messages)
        Dim head = Query("select NetAmount,OtherChargeAmt2,OtherChargeAmt3,RefNo from PurchaseMasterRetu").Rows(0)
        ' A TCS rate of 1 on 1652 adds 16.52, for a grand total of 1668.52; the rate itself is
        ' stored in OtherChargeAmt2.
        Assert.Equal({1668.52, 1.0, 16.52}, {CDbl(head(0)), CDbl(head(1)), CDbl(head(2))})
        ' The purchase's RefNo R1 is kept through the update.
        Assert.Equal("R1", head(3))
    End Sub

    <Fact>
    Public Sub StepsBetweenPurchasesAndDeletesALineThenTheReturn()
        Dim f = OpenedWithReturnHeader()
        ' Purchase 2 is added after the form opened, so clicking cNo below reloads the number list
        ' before stepping up to it.
        SavedPurchase(2, "XYZ Steel")
        DoubleClickLine(f.dg1, 0)
        f.qt.Text = "1"
        Click(f.bsave_1)
        DoubleClickLine(f.dg1, 1)
        f.qt.Text = "2"
        Click(f.bsave_1)
        Click(f.cNo)
        Click(f.upMemo)
        Assert.Equal("XYZ Steel", f.cBuy.Text)
        ' Purchase 2 has no return header yet, so the save button shows again.
        Assert.True(f.saveMaster.Visible)
        Click(f.downMemo)
        ' Back on purchase 1, dg2 lists the two lines returned above.
        Assert.Equal("No.=2", f.co2.Text)
        DoubleClickLine(f.dg2, 1)
        Click(f.delete_item)
        Assert.Equal("No.=1", f.co2.Text)
        ' cDELETE removes the return header and the line still left under it.
        Click(f.cDELETE)
        Assert.Equal(0, Query("select * from PurchaseItemRetu").Rows.Count + Query("select * from PurchaseMasterRetu").Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintsTheReturnToTheReportViewer()
        Dim f = OpenedWithReturnHeader()
        DoubleClickLine(f.dg1, 1)
        f.qt.Text = "1"
        Click(f.bsave_1)
        Click(f.print)
        Dim rows = Assert.IsType(Of PurchaseGRNRetu)(ShownReport()).Rows.Rows.Cast(Of DataRow)
        Assert.Equal("Steel", rows.Single()("Commodity"))
        Assert.Equal("07-04-2025", rows.Single()("Purchase_Date"))
    End Sub
End Class
