''' <summary>The damage form ShortageDamage, over stock that purchases put in.</summary>
Public Class DamageTests
    Inherits FormTest

    ''' <summary>
    ''' Resets CommoLocation to one Cement row at Store A, so calling this twice in one test leaves
    ''' no duplicate item rows; then saves a damage header with the given reference.
    ''' </summary>
    Private Function SavedDamage(Optional refNo As String = "D-1") As ShortageDamage
        Exec("delete from CommoLocation")
        Exec("insert into CommoLocation values('Store A','Cement',0,'01-04-2025','Bag',350,9,9,0)")
        Dim f As New ShortageDamage
        f.Show()
        f.cdat.Text = "11-04-2025"
        f.RefNo.Text = refNo
        Click(f.saveMast)
        Return f
    End Function

    ''' <summary>
    ''' Sets the commodity and raises the selection handler directly, which fills the stock grid
    ''' dg2, then passes row 0 and the quantity to Tick and saves the line.
    ''' </summary>
    Private Shared Sub DamageLine(f As ShortageDamage, qty As Double)
        f.cnam1.Text = "Cement"
        Raise(f.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        Tick(f.dg2, 0, qty)
        Click(f.btnsaveItem)
    End Sub

    <Fact>
    Public Sub SavesTheHeaderAndTickedLinesWithinTheStock()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedDamage()
        Assert.Equal("1", f.cno.Text)
        f.cnam1.Text = "Cement"
        Raise(f.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        ' Column 12 of the stock grid is the balance: 10 from the purchase, 11 is refused as above
        ' it, and after 3 are damaged it reads 7.
        Assert.Equal(10.0, f.dg2.Rows(0).Cells(12).Value)
        Tick(f.dg2, 0, 11)
        Click(f.btnsaveItem)
        Assert.Contains("Cement quantity Higher than Balance or Zero", Messages)
        DamageLine(f, 3)
        Assert.Equal(7.0, f.dg2.Rows(0).Cells(12).Value)
        Assert.Equal("Total Quantity=3.000", f.totq.Text)
        ' After refresh, the offered damage number is one past the single saved damage.
        Click(f.new_inv)
        Assert.Equal("2", f.cno.Text)
    End Sub

    <Fact>
    Public Sub PicksStepsModifiesAndDeletesALineAndTheDamage()
        Stock(1, "Cement", 10, "Store A")
        DamageLine(SavedDamage("D-1"), 1)
        Dim f = SavedDamage("D-2")
        DamageLine(f, 2)
        Click(f.cno)
        ' After picking index 1, stepping down must show D-1 and stepping up D-2, so the modify
        ' and deletes below act on damage 2.
        f.cno.SelectedIndex = 1
        Click(f.downMemo)
        Assert.Equal("D-1", f.RefNo.Text)
        Click(f.upMemo)
        Assert.Equal("D-2", f.RefNo.Text)
        f.crem.Text = "rain"
        Click(f.modify_item)
        Assert.Equal("rain", Query("select Remark from Issue_MasterDamage where Damage_Id=2").Rows(0)(0))
        DoubleClick(f.dg1, 0)
        Click(f.dele_item)
        Assert.Equal(0, Query("select * from Issue_ItemDamage where Damage_Id=2").Rows.Count)
        Click(f.Button3)
        Assert.Equal(0, Query("select * from Issue_MasterDamage where Damage_Id=2").Rows.Count)
        ' Listing all damages after the deletions must leave D-1 as the first row.
        Click(f.allM)
        Assert.Equal("D-1", f.dg1.Rows(0).Cells("RefNo").Value)
    End Sub

    <Fact>
    Public Sub ASecondDamageIsSavedAfterRefresh()
        ' Both damages, saved on either side of a refresh, must record Damage as their site.
        Dim f = SavedDamage("D-1")
        Click(f.new_inv)
        f.RefNo.Text = "D-2"
        Click(f.saveMast)
        Dim sites = Query("select IssueToProject from Issue_MasterDamage order by Damage_Id").Rows.Cast(Of DataRow)
        Assert.Equal({"Damage", "Damage"}, sites.Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub StepsFromATypedNumberAfterRefresh()
        SavedDamage("D-1")
        Dim f = SavedDamage("D-2")
        Click(f.new_inv)
        ' A number typed into the box after refresh must still be where stepping down starts.
        f.cno.Text = "2"
        Click(f.downMemo)
        Assert.Equal("D-1", f.RefNo.Text)
    End Sub

    <Fact>
    Public Sub CancelKeepsTheLineAndTheDamage()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedDamage()
        DamageLine(f, 2)
        ' With Answer set to Cancel, neither delete goes through, which leaves one line and one
        ' header.
        Answer = DialogResult.Cancel
        DoubleClick(f.dg1, 0)
        Click(f.dele_item)
        Click(f.Button3)
        Assert.Equal(2, Query("select * from Issue_ItemDamage").Rows.Count + Query("select * from Issue_MasterDamage").Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintsTheDamage()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedDamage()
        DamageLine(f, 3)
        Click(f.printItem)
        ' The print report is expected to hold one row per saved line, here the 3 bags under
        ' reference D-1.
        Dim line = Assert.IsType(Of ShortageDamage_Print)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal(3.0, line("Qty"))
        Assert.Equal("D-1", line("RefNo"))
    End Sub
End Class
