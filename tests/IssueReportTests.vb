''' <summary>The issue report IssueReport, over issues saved as the issue form saves them.</summary>
Public Class IssueReportTests
    Inherits FormTest

    ''' <summary>
    ''' Writes one issue header and one line straight into the tables; the id serves as the issue
    ''' number and in the R- reference, and the location defaults to Store A.
    ''' </summary>
    Private Shared Sub Issued(id As Integer, day As String, site As String, item As String, qty As Double, Optional location As String = "Store A")
        Exec("insert into Issue_Master values(" & id & ",'" & day & "','" & site & "','R-" & id & "','','','','n','admin','" & day & "','2B','3')")
        Exec("insert into Issue_Item values(" & id & ",'" & item & "','Bag'," & qty & ",'','" & location & "',1)")
    End Sub

    <Fact>
    Public Sub OpeningWritesLastMonthsReportOnceWhenItIsDue()
        ' First day of the previous month. Issue 1 falls on its fifth day and issue 2 on today, so
        ' only issue 1 lies in the period the opening report covers.
        Dim lastMonth = New Date(Now.Year, Now.Month, 1).AddMonths(-1)
        Stock(1, "Cement", 10, "Store A")
        Issued(1, lastMonth.AddDays(4).ToString("dd-MM-yyyy"), "Tower A", "Cement", 4)
        Issued(2, Now.ToString("dd-MM-yyyy"), "Tower A", "Cement", 1)
        Dim period = lastMonth.ToString("dd-MM-yyyy") & " To " & lastMonth.AddMonths(1).AddDays(-1).ToString("dd-MM-yyyy")
        Dim file = Path.Combine(Folder, "D:\NSPL-IssueReport-" & lastMonth.ToString("dd-MM-yyyy") & ".pdf")
        Dim f As New IssueReport
        f.Show()
        ' Opening the form must record the period in Settings and write the file, with two lines
        ' and the period on the second.
        Assert.Equal(period, Query("select LastIssRepoPeriod from Settings").Rows(0)(0))
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(2, lines.Length)
        Assert.Contains("Period::" & period, lines(1))
        IO.File.Delete(file)
        ' The period is already recorded, so a second opening must not write the file again, even
        ' though it was deleted.
        Dim again As New IssueReport
        again.Show()
        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub PicksAndStepsThroughIssues()
        Issued(1, "05-04-2025", "Tower A", "Cement", 4)
        Issued(2, "06-04-2025", "Tower B", "Steel", 2)
        Dim f As New IssueReport
        f.Show()
        f.cno.SelectedItem = "1"
        Assert.Equal("Tower A", f.sit.Text)
        ' Stepping up from issue 1 reaches issue 2, and stepping down returns to issue 1 with its
        ' single line counted.
        Click(f.upMemo)
        Assert.Equal("Tower B", f.sit.Text)
        Click(f.downMemo)
        Assert.Equal("No. of Item=1", f.icount.Text)
        Assert.Equal("Tower A", f.sit.Text)
    End Sub

    <Fact>
    Public Sub PeriodAndUpToDateReportsValueTheLinesAtTheirPurchaseRate()
        Stock(1, "Cement", 10, "Store A", 350)
        Issued(1, "05-04-2025", "Tower A", "Cement", 4)
        Issued(2, "20-04-2025", "Tower B", "Cement", 2)
        Dim f As New IssueReport
        f.Show()
        f.dp1.Text = "01-04-2025"
        f.dp2.Text = "10-04-2025"
        f.sit.Text = "NA"
        f.poItem.Text = "NA"
        ' The range ends before issue 2, so only issue 1 appears: 4 bags at 350 give 1400.00,
        ' 252.00 is 18 percent of that, and 350.00 is the rate, in columns named RefNo, Vehicle
        ' and ItemRem.
        Click(f.Period)
        Dim line = Assert.IsType(Of IssueALLprint)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal({"1400.00", "252.00", "350.00"}, {line("RefNo"), line("Vehicle"), line("ItemRem")})
        Assert.Equal("Period::01-04-2025 To 10-04-2025", line("Note1"))
        f.dp2.Text = "30-04-2025"
        f.sit.Text = "Tower B"
        ' The up-to-date report filtered on Tower B keeps only issue 2's 2 bags, and its period
        ' note has no start date.
        Click(f.UptoDate)
        line = ShownReport().Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal(2.0, line("Qty"))
        Assert.Equal("Period:: UpTo 30-04-2025", line("Note1"))
        f.TyNa.Text = "Store A"
        ' Filtering on location Store A brings back both lines, with the period running from dp1
        ' to dp2.
        Click(f.Button5)
        Assert.Equal(2, ShownReport().Rows.Rows.Count)
        Assert.Equal("Period::01-04-2025 To 30-04-2025", ShownReport().Rows.Rows(0)("Note1"))
        Click(f.sitebase)
        Dim block = Assert.IsType(Of IssueBlockwise)(ShownReport()).Rows.Rows.Cast(Of DataRow).Single
        Assert.Equal({"Cement_1", "Bag"}, {block("Commodity"), block("Unit")})
        Assert.Equal(2.0, block("BLOCK_5"))
    End Sub

    <Fact>
    Public Sub ExportsTheGridToExcelAndSumsSelectedCells()
        Issued(1, "05-04-2025", "Tower A", "Cement", 4)
        Issued(2, "06-04-2025", "Tower A", "Steel", 2.5)
        Dim f As New IssueReport
        f.Show()
        f.RefNo.Text = ""
        f.cno.SelectedItem = "1"
        ' The export must write report.xls in the test folder with the Cement line in it.
        Click(f.exp_excel)
        Assert.Contains("You can find the file report.xls", Messages)
        Assert.Contains("Cement", IO.File.ReadAllText(Path.Combine(Folder, "report.xls")))
        f.cno.SelectedItem = "2"
        f.dg1.ClearSelection()
        ' Only cell 5 of issue 2's line is selected, holding 2.5, so the sum window must report
        ' one cell totalling 2.5.
        f.dg1.Rows(0).Cells(5).Selected = True
        Click(f.dgSum)
        Dim sums = Application.OpenForms.OfType(Of Sum_Display).Single
        Assert.EndsWith("Total:(1) = 2.5", sums.t1.Text)
    End Sub

    <Fact>
    Public Sub ItemSearchAndReset()
        Stock(1, "Cement", 10, "Store A")
        Stock(2, "Steel", 10, "Store A")
        Dim f As New IssueReport
        f.Show()
        f.poItem.Text = "eme"
        ' Searching for part of a name narrows the item list to Cement, and the reset button
        ' restores both items.
        Click(f.Button2)
        Assert.Equal({"Cement"}, f.poItem.Items.Cast(Of String).ToArray)
        Click(f.Button7)
        Assert.Equal(2, f.poItem.Items.Count)
    End Sub
End Class
