''' <summary>The issue return form IssueRetu, over an issue saved through the issue form.</summary>
Public Class IssueReturnTests
    Inherits FormTest

    ' Issue 1 of 6 Cement from GRN 1 at Store A, through the issue form.
    Private Sub IssuedCement(Optional refNo As String = "R-1")
        ' Goes through the issue form: saves the header, fills the Cement stock grid, passes 6 for
        ' row 0 to Tick and saves, which leaves 4 of the 10 bags at Store A.
        Dim i As New Issue
        i.Show()
        i.cdat.Text = "10-04-2025"
        i.proj.Text = "Tower A"
        i.RefNo.Text = refNo
        Click(i.saveMast)
        i.cnam1.Text = "Cement"
        Raise(i.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        Tick(i.dg2, 0, 6)
        Click(i.btnsave)
        i.Close()
    End Sub

    ''' <summary>
    ''' Opens a return against issue 1, whose site must be copied from the issue, and saves the
    ''' header with the given reference.
    ''' </summary>
    Private Function SavedReturn(Optional refNo As String = "RR-1") As IssueRetu
        Dim f As New IssueRetu
        f.Show()
        f.cno.SelectedItem = "1"
        Assert.Equal("Tower A", f.sit.Text)
        f.cdat.Text = "12-04-2025"
        f.RefNo.Text = refNo
        Click(f.saveMast)
        Return f
    End Function

    Private Shared Sub ReturnLine(f As IssueRetu, qty As String, location As String)
        DoubleClick(f.dg1, 0)
        f.qty.Text = qty
        f.loc2.Text = location
        Click(f.btnsave)
    End Sub

    ''' <summary>
    ''' Reads column 12, the balance, for the row whose column 4 equals the location;
    ''' SingleOrDefault gives Nothing when no row matches and throws if several do.
    ''' </summary>
    Private Function StockAt(location As String) As Object
        Dim i As New Issue
        i.Show()
        i.cnam1.Text = "Cement"
        Raise(i.cnam1, "OnSelectedIndexChanged", EventArgs.Empty)
        Return i.dg2.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(4).Value) = location).Select(Function(r) r.Cells(12).Value).SingleOrDefault
    End Function

    <Fact>
    Public Sub ReturnsAnIssuedLineToALocationAndRefusesMoreThanWasIssued()
        Stock(1, "Cement", 10, "Store A")
        IssuedCement()
        Assert.Equal(4.0, StockAt("Store A"))
        Dim f = SavedReturn()
        ' Only the last message is checked, since the issue steps before it may have added their
        ' own.
        Assert.Equal({"Successfully Save."}, Messages.Skip(Messages.Count - 1))
        ' Returning 7 of the 6 issued must be refused; returning 2 to Site B then saves one line.
        ReturnLine(f, "7", "Site B")
        Assert.Contains("Return-Qty Higher than Issue-Qty.", Messages)
        ReturnLine(f, "2", "Site B")
        Assert.Equal("1", f.co2.Text)
        ' Reopening the issued line shows 2 already returned, and 4 in the quantity box, which is
        ' the 6 issued less those 2.
        DoubleClick(f.dg1, 0)
        Assert.Equal("2", f.alrqty.Text)
        Assert.Equal("4", f.qty.Text)
        Assert.Equal(2.0, StockAt("Site B"))
    End Sub

    <Fact>
    Public Sub LoadsAndStepsBetweenReturnsAndModifiesOne()
        Stock(1, "Cement", 10, "Store A")
        IssuedCement()
        ReturnLine(SavedReturn("RR-1"), "1", "Store A")
        SavedReturn("RR-2")
        Dim f As New IssueRetu
        f.Show()
        ' Return 1 has one line and return 2 none. Stepping up from RR-1 reaches RR-2 and stepping
        ' down goes back, so the remark is saved on return 1.
        f.Rno.SelectedItem = "1"
        Assert.Equal("RR-1", f.RefNo.Text)
        Assert.Equal("1", f.co2.Text)
        Click(f.upMemo)
        Assert.Equal("RR-2", f.RefNo.Text)
        Click(f.downMemo)
        f.crem.Text = "wet bags"
        Click(f.modify_item)
        Assert.Equal("wet bags", Query("select Remark from Issue_MasterRetu where Return_Id=1").Rows(0)(0))
        ' With a non-numeric number in the box, modify must leave the stored remark as it was.
        f.cno.Text = "first"
        Click(f.modify_item)
        Assert.Equal("wet bags", Query("select Remark from Issue_MasterRetu where Return_Id=1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DeletesALineThenTheReturn()
        Stock(1, "Cement", 10, "Store A")
        IssuedCement()
        Dim f = SavedReturn()
        ReturnLine(f, "1", "Store A")
        ReturnLine(f, "2", "Site B")
        ' Deleting the second line leaves one, and Button3 then removes the return, so neither
        ' table keeps a row.
        DoubleClick(f.dg2, 1)
        Click(f.dele_item)
        Assert.Equal("1", f.co2.Text)
        Click(f.Button3)
        Assert.Equal(0, Query("select * from Issue_ItemRetu").Rows.Count + Query("select * from Issue_MasterRetu").Rows.Count)
    End Sub

    <Fact>
    Public Sub CancelKeepsTheReturn()
        Stock(1, "Cement", 10, "Store A")
        IssuedCement()
        ReturnLine(SavedReturn(), "1", "Store A")
        ' With Answer set to Cancel, Button3 on the one open return form must leave its line and
        ' header in place.
        Answer = DialogResult.Cancel
        Click(Application.OpenForms.OfType(Of IssueRetu).Single.Button3)
        Assert.Equal(2, Query("select * from Issue_ItemRetu").Rows.Count + Query("select * from Issue_MasterRetu").Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintsTheReturnAndListsTheReturnsOfAReference()
        Stock(1, "Cement", 10, "Store A")
        IssuedCement()
        Dim f = SavedReturn("RR-7")
        ReturnLine(f, "2", "Site B")
        Click(f.printItem)
        Dim line = Assert.IsType(Of Issue_PrintRetu)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        ' The print row must carry the issue's site in its ApprovedDate column and the return
        ' location in Location.
        Assert.Equal({"Tower A", "Site B"}, {line("ApprovedDate"), line("Location")})
        Click(f.Button2)
        ' Only RR-7 exists, so listing the returns must give exactly one row.
        Assert.Equal(1, f.dg1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
    End Sub
End Class
