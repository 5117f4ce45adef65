''' <summary>The site-to-site transfer form, over stock that purchases put in.</summary>
Public Class TransferTests
    Inherits FormTest

    ''' <summary>
    ''' Limits CommoLocation to Store A and Site B Cement rows. It then saves a transfer header from
    ''' Store A. Lines are added to it afterwards.
    ''' </summary>
    Private Function SavedTransfer(Optional refNo As String = "T-1") As SiteToSiteTransfer
        Exec("delete from CommoLocation")
        Exec("insert into CommoLocation values('Store A','Cement',0,'01-04-2025','Bag',350,9,9,0)")
        Exec("insert into CommoLocation values('Site B','Cement',0,'01-04-2025','Bag',350,9,9,0)")
        Dim f As New SiteToSiteTransfer
        f.Show()
        f.cdat.Text = "12-04-2025"
        f.RefNo.Text = refNo
        f.loc1.Text = "Store A"
        Click(f.save1)
        Return f
    End Function

    ''' <summary>
    ''' Raising loc1's change reloads dg2 with the stock at the source location. Tick puts the
    ''' quantity in cell 13 before the destination is chosen in cb and the line is saved.
    ''' </summary>
    Private Shared Sub TransferLine(f As SiteToSiteTransfer, qty As Double, destination As String)
        Raise(f.loc1, "OnSelectedIndexChanged", EventArgs.Empty)
        Tick(f.dg2, 0, qty)
        f.dg2.Rows(0).Cells("cb").Value = destination
        Click(f.btnsave)
    End Sub

    <Fact>
    Public Sub MovesTickedStockToItsDestination()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedTransfer()
        Assert.Contains(" Successfully Saved.", Messages)
        Raise(f.loc1, "OnSelectedIndexChanged", EventArgs.Empty)
        ' Cell 12 holds the balance at Store A, which is the full purchase of 10.
        Assert.Equal(10.0, f.dg2.Rows(0).Cells(12).Value)
        ' 12 exceeds the balance of 10, so the save is refused and reports the message asserted
        ' below.
        Tick(f.dg2, 0, 12)
        f.dg2.Rows(0).Cells("cb").Value = "Site B"
        Click(f.btnsave)
        Assert.Contains("Cement quantity Higher than Balance or Zero", Messages)
        TransferLine(f, 4, "Site B")
        ' After moving 4, Store A's balance is 10 - 4 = 6.
        Assert.Equal(6.0, f.dg2.Rows(0).Cells(12).Value)
        Dim i As New Issue
        i.Show()
        i.cnam1.Text = "Cement"
        Raise(i.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        ' The Issue form lists Cement stock per location, with the location in cell 4. Site B now
        ' shows the 4 moved there.
        Dim atSiteB = i.dg2.Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(4).Value) = "Site B")
        Assert.Equal(4.0, atSiteB.Cells(12).Value)
        Click(f.new_inv)
        ' One transfer is saved, so the next number offered is 2.
        Assert.Equal("2", f.cNo.Text)
    End Sub

    <Fact>
    Public Sub PicksStepsUpdatesAndDeletesALineAndTheTransfer()
        Stock(1, "Cement", 10, "Store A")
        ' Transfer 1 (T-1) moves 1 Cement and transfer 2 (T-2) moves 2.
        TransferLine(SavedTransfer("T-1"), 1, "Site B")
        Dim f = SavedTransfer("T-2")
        TransferLine(f, 2, "Site B")
        Click(f.new_inv)
        f.cNo.SelectedItem = "2"
        ' downMemo steps from transfer 2 back to T-1, and upMemo returns to T-2.
        Click(f.downMemo)
        Assert.Equal("T-1", f.RefNo.Text)
        Click(f.upMemo)
        Assert.Equal("T-2", f.RefNo.Text)
        f.tranRem.Text = "urgent"
        Click(f.tranUpdate)
        Assert.Equal("urgent", Query("select Remark from SiteToSiteMaster where ID=2").Rows(0)(0))
        ' Double-clicking selects transfer 2's only line, which dele_item then deletes.
        DoubleClick(f.dg1, 0)
        Click(f.dele_item)
        Assert.Equal(0, Query("select * from SiteToSiteItem where ID=2").Rows.Count)
        Click(f.delete1)
        Assert.Equal(0, Query("select * from SiteToSiteMaster where ID=2").Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintsTheTransfer()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedTransfer()
        TransferLine(f, 3, "Site B")
        Click(f.printItem)
        Dim line = Assert.IsType(Of Site_Print)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        ' The printed line takes its FromLocation from loc1 and its ToLocation from the line's cb
        ' destination.
        Assert.Equal({"Store A", "Site B"}, {line("FromLocation"), line("ToLocation")})
    End Sub
End Class
