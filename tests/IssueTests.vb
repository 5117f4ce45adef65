''' <summary>The issue form Issue, over stock that purchases put in.</summary>
Public Class IssueTests
    Inherits FormTest

    ''' <summary>
    ''' Saves an issue header dated 10-04-2025 for Tower A and returns the form, which stays open,
    ''' so later steps add lines to that same issue; refNo lets one test tell several issues apart.
    ''' </summary>
    Private Function SavedIssue(Optional refNo As String = "R-1") As Issue
        Dim f As New Issue
        f.Show()
        f.cdat.Text = "10-04-2025"
        f.proj.Text = "Tower A"
        f.RefNo.Text = refNo
        f.flat.Text = "2B"
        Click(f.saveMast)
        Return f
    End Function

    ''' <summary>
    ''' Picking the item fills dg2 with that item's stock rows, then the first row takes qty and
    ''' btnsave saves it, so the item should have stock at only one location if the line must land
    ''' in a known place.
    ''' </summary>
    Private Shared Sub IssueLine(f As Issue, item As String, qty As Double)
        f.cnam1.Text = item
        Raise(f.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        Tick(f.dg2, 0, qty)
        Click(f.btnsave)
    End Sub

    <Fact>
    Public Sub RefreshGivesTheNextNumberAndSaveMasterSavesTheHeader()
        Dim f = SavedIssue()
        Assert.Equal({"Successful."}, Messages)
        Assert.False(f.saveMast.Visible)
        Dim head = Query("select IssueToProject, RefNo, ApprovedBy, IssuedBy from Issue_Master where Issue_Id=1").Rows(0)
        ' The flat text "2B" comes back in ApprovedBy and the logged-in user in IssuedBy, in the
        ' order the query selects them.
        Assert.Equal({"Tower A", "R-1", "2B", "admin[Administrator]"}, head.ItemArray.Cast(Of String).ToArray)
        Click(f.new_inv)
        Assert.Equal("2", f.cno.Text)
    End Sub

    <Fact>
    Public Sub AnItemShowsItsStockPerGrnAndLocationAndSavedLinesLowerIt()
        Stock(1, "Cement", 10, "Store A")
        Stock(2, "Cement", 5, "Site B")
        Dim f = SavedIssue()
        f.cnam1.Text = "Cement"
        Raise(f.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        ' RowCount includes the grid's blank new row, hence the minus one; the two stock entries
        ' give two rows.
        Assert.Equal(2, f.dg2.RowCount - 1)
        Assert.Equal("Store A", f.dg2.Rows(0).Cells(4).Value)
        Assert.Equal(10.0, f.dg2.Rows(0).Cells(12).Value)
        ' Row 1 asks for 6 from Site B, which holds only 5, so it is refused, while row 0's 4 from
        ' Store A is saved and its balance drops from 10 to 6.
        Tick(f.dg2, 0, 4)
        Tick(f.dg2, 1, 6)
        Click(f.btnsave)
        Assert.Contains("Cement quantity Higher than Balance or Zero", Messages)
        Assert.Contains("No.of Rows Saved=1", Messages)
        Assert.Equal(6.0, f.dg2.Rows(0).Cells(12).Value)
        Assert.Equal("Total Quantity=4.000", f.totq.Text)
    End Sub

    <Fact>
    Public Sub PicksAnIssueStepsModifiesAndDeletesALineAndTheIssue()
        Stock(1, "Cement", 10, "Store A")
        IssueLine(SavedIssue("R-1"), "Cement", 1)
        Dim f = SavedIssue("R-2")
        IssueLine(f, "Cement", 2)
        ' Clicking cno first loads its number list, so SelectedIndex 1 has an entry to pick.
        Click(f.cno)
        f.cno.SelectedIndex = 1
        Click(f.downMemo)
        Assert.Equal("R-1", f.RefNo.Text)
        Click(f.upMemo)
        Assert.Equal("R-2", f.RefNo.Text)
        f.crem.Text = "changed"
        Click(f.modify_item)
        Assert.Equal("changed", Query("select Remark from Issue_Master where Issue_Id=2").Rows(0)(0))
        ' Double-clicking issue 2's only line loads it and shows GRN 1 from the stock purchase;
        ' dele_item then removes that line.
        DoubleClick(f.dg1, 0)
        Assert.Equal("1", f.grnNo.Text)
        Click(f.dele_item)
        Assert.Equal(0, Query("select * from Issue_Item where Issue_Id=2").Rows.Count)
        ' Deleting issue 2's header leaves issue 1 and its single line as they were.
        Click(f.Button3)
        Assert.Equal(0, Query("select * from Issue_Master where Issue_Id=2").Rows.Count)
        Assert.Equal(1, Query("select * from Issue_Item").Rows.Count)
    End Sub

    <Fact>
    Public Sub StepsFromATypedNumberAfterOpeningAndAfterRefresh()
        SavedIssue("R-1")
        Dim f = SavedIssue("R-2")
        Dim opened As New Issue
        opened.Show()
        ' A newly opened form steps from whatever number is typed, with no issue loaded first; the
        ' form does the same after new_inv below.
        opened.cno.Text = "2"
        Click(opened.downMemo)
        Assert.Equal("R-1", opened.RefNo.Text)
        Click(f.new_inv)
        f.cno.Text = "1"
        Click(f.upMemo)
        Assert.Equal("R-2", f.RefNo.Text)
    End Sub

    <Fact>
    Public Sub PrintsTheIssueAndListsTheIssuesOfAReference()
        Stock(1, "Cement", 10, "Store A")
        Dim f = SavedIssue("R-9")
        IssueLine(f, "Cement", 3)
        Click(f.printItem)
        ' Single requires the print table to hold exactly the one saved line.
        Dim line = Assert.IsType(Of Issue_Print)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal({"Tower A", "Cement", "Store A"}, {line("IssueToProject"), line("Commodity"), line("Location")})
        Assert.Equal(3.0, line("Qty"))
        Click(f.Button2)
        ' Button2 lists the issues that share reference R-9, and there is one.
        Assert.Equal("No. of Item=1", f.icount.Text)
    End Sub

    <Fact>
    Public Sub ItemSearchAndReset()
        Stock(1, "Cement", 10, "Store A")
        Stock(2, "Steel", 10, "Store A")
        Dim f As New Issue
        f.Show()
        ' The search matches "tee" anywhere inside a name, so only Steel is kept; Button7 brings
        ' back the full list.
        f.cnam1.Text = "tee"
        Click(f.Button6)
        Assert.Equal({"Steel"}, f.cnam1.Items.Cast(Of String).ToArray)
        Click(f.Button7)
        Assert.Equal(2, f.cnam1.Items.Count)
    End Sub
End Class
