''' <summary>The purchase order form Material_PO.</summary>
Public Class MaterialPOTests
    Inherits FormTest

    ''' <summary>
    ''' Saves a PO header for vendor, with RefNo "REF-" followed by the vendor, and leaves the form
    ''' open on it; each call takes the next PO number.
    ''' </summary>
    Private Function SavedPO(vendor As String) As Material_PO
        Dim m As New Material_PO
        m.Show()
        m.woVen.Text = vendor
        m.RefNo.Text = "REF-" & vendor
        Click(m.SAVE)
        Return m
    End Function

    ''' <summary>
    ''' Leave is raised on the rate box and then the CGST box, as a user tabbing out would, before
    ''' sele adds the line; SGST always gets the same rate as CGST.
    ''' </summary>
    Private Shared Sub AddLine(m As Material_PO, item As String, qty As String, rate As String, cgst As String)
        m.woiDes.Text = item
        m.woiUni.Text = "Bag"
        m.woiQty.Text = qty
        m.woiUpri.Text = rate
        Raise(m.woiUpri, "OnLeave", EventArgs.Empty)
        m.CGSTrat.Text = cgst
        m.SGSTrat.Text = cgst
        Raise(m.CGSTrat, "OnLeave", EventArgs.Empty)
        Click(m.sele)
    End Sub

    <Fact>
    Public Sub SavesAPoWithLinesAndTheirGstTotals()
        Dim m = SavedPO("XYZ Steel")
        Assert.Equal({" Successfully Save."}, Messages)
        AddLine(m, "Cement", "10", "350", "9")
        ' 10 × 350 = 3500, plus 9% CGST of 315 and 9% SGST of 315, gives a net of 4130.00.
        Assert.Equal("4130.00", m.net.Text)
        AddLine(m, "Steel", "4", "60", "0")
        ' Totals over both lines: the amount is 3500 + 240 = 3740 and the tax is 315 + 315 + 0 =
        ' 630.
        Assert.Equal("3740.00", m.tamt.Text)
        Assert.Equal("630.00", m.ttax.Text)
        Dim line = Query("select Qty,Amount,CGSTAmt,SGSTAmt from Material_PO_Item where PO_NO=1 and Commodity='Cement'").Rows(0)
        Assert.Equal({10.0, 3500.0, 315.0, 315.0}, line.ItemArray.Cast(Of Double).ToArray)
    End Sub

    <Fact>
    Public Sub ALineWithoutAnItemIsRefused()
        Dim m = SavedPO("XYZ Steel")
        Messages.Clear()
        AddLine(m, "", "10", "350", "9")
        Assert.Equal({"Item not Selected."}, Messages)
    End Sub

    <Fact>
    Public Sub ALineWithAnEmptyQuantityIsRefusedAndTheSavedLineStays()
        Dim m = SavedPO("XYZ Steel")
        AddLine(m, "Cement", "10", "350", "9")
        m.woiDes.Text = "Steel"
        m.woiQty.Text = ""
        Messages.Clear()
        Click(m.sele)
        ' The blank quantity reaches the database and fails there with a type mismatch, which is
        ' reported under the general empty-field message.
        Assert.StartsWith(" Empty Field / Database / Duplicte Value Error ", Messages.Single)
        Assert.Contains("Data type mismatch in criteria expression.", Messages.Single)
        ' The failed add leaves the earlier Cement line in place, both in the table and in the
        ' grid.
        Assert.Equal(1, Query("select * from Material_PO_Item").Rows.Count)
        Assert.Equal({"Cement"}, m.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(1).Value).ToArray)
    End Sub

    <Fact>
    Public Sub PicksALineAndDeletesIt()
        Dim m = SavedPO("XYZ Steel")
        AddLine(m, "Cement", "10", "350", "9")
        AddLine(m, "Steel", "4", "60", "0")
        m.woiDes.Text = ""
        ' Clicking grid row 1 loads the Steel line into the entry boxes, and deleItem then deletes
        ' that line.
        Raise(m.dg1, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Steel", m.woiDes.Text)
        Assert.Equal("4", m.woiQty.Text)
        Click(m.deleItem)
        Assert.Equal({"Cement"}, Query("select Commodity from Material_PO_Item").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray)
        ' With Steel gone, the total amount is Cement's 3500 alone.
        Assert.Equal("3500.00", m.tamt.Text)
    End Sub

    <Fact>
    Public Sub StepsBetweenPOs()
        SavedPO("First")
        Dim m = SavedPO("Second")
        Click(m.refres)
        ' After two POs, refresh offers number 3.
        Assert.Equal("3", m.po_no.Text)
        m.po_no.Text = "2"
        ' Stepping down from the typed 2 reaches PO 1, and stepping up returns to PO 2.
        Click(m.downMemo)
        Assert.Equal("First", m.woVen.Text)
        Click(m.upMemo)
        Assert.Equal("Second", m.woVen.Text)
    End Sub

    <Fact>
    Public Sub PrintsThePoToTheReportViewer()
        Dim m = SavedPO("XYZ Steel")
        AddLine(m, "Cement", "10", "350", "9")
        Click(m.Button6)
        Dim report = Assert.IsType(Of Material_PO_Print)(ShownReport())
        Assert.Equal("XYZ Steel", report.Rows.Rows.Cast(Of DataRow).Single()("Vendor"))
    End Sub

    <Fact>
    Public Sub DeletesAPoUnlessAPurchaseNamesIt()
        Dim m = SavedPO("XYZ Steel")
        AddLine(m, "Cement", "10", "350", "9")
        ' A purchase that names PO_NO 1 blocks deleting that PO.
        Exec("insert into PurchaseMaster (PurchaseId, Purchase_Date, Buyer, PO_NO) values(1,'10-04-2025','XYZ Steel',1)")
        Messages.Clear()
        Click(m.DELETE)
        Assert.Contains("GRN already created for the PO-NO. Can Not Be Deleted.", Messages)
        Exec("delete from PurchaseMaster")
        Click(m.DELETE)
        Assert.Equal(0, Query("select * from Material_PO_Master").Rows.Count + Query("select * from Material_PO_Item").Rows.Count)
        ' With no POs left, the number field falls back to 1.
        Assert.Equal("1", m.po_no.Text)
    End Sub

    <Fact>
    Public Sub ViewPOInThePurchaseFormShowsThePoAskedFor()
        SavedPO("First")
        SavedPO("Second")
        Dim p As New PurchaseRice
        p.Show()
        p.po_no.Text = "1"
        Click(p.viewPO)
        ' The two forms opened by SavedPO stay open, so the form opened by viewPO is taken as the
        ' last open Material_PO.
        Dim shown = Application.OpenForms.OfType(Of Material_PO).Last
        Assert.Equal("1", shown.po_no.Text)
        Assert.Equal("First", shown.woVen.Text)
    End Sub
End Class
