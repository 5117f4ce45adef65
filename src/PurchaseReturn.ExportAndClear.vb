' Exports the dg1 grid to an Excel workbook and manages the purchase-return form's reset and
' new-entry state. The export handler builds a sheet through Excel COM interop, saves it as
' report.xls and opens it. The export then hands each COM object to releaseObject, which is also
' used on the error path. init clears the form to default values, and new_inv calls it first.
' new_inv then refills the cNo list with PurchaseMaster ids, using the class-level st, adp, cn and
' r fields.
Imports System.Data.OleDb
Imports System.EventArgs
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private WithEvents checkPost As System.Windows.Forms.Button
    Public WithEvents po_no As System.Windows.Forms.ComboBox
    Private WithEvents other_loca As System.Windows.Forms.Button

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Any failure from ReleaseComObject is swallowed, and a full garbage collection runs either
    ''' way so Excel's references are freed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As excel.Application = Nothing
        Try
            Dim i, j As Integer
            Dim misval As Object
            misval = System.Reflection.Missing.Value
            xlApp = New excel.Application
            Dim xlWb As excel.Workbook = xlApp.Workbooks.Add(misval)
            Dim xlws As excel.Worksheet = xlWb.Sheets("sheet1")
            ' Headers go into sheet row 1; Excel cells are 1-based, so grid column j lands in
            ' sheet column j + 1.
            For j = 0 To dg1.ColumnCount - 1
                xlws.Cells(1, j + 1) = dg1.Columns(j).HeaderText
            Next
            ' Stops at RowCount - 2, so the grid's last row is not written; with 5 rows, i runs 0
            ' to 3 into sheet rows 2 to 5.
            For i = 0 To dg1.RowCount - 2
                For j1 = 0 To dg1.ColumnCount - 1
                    ' Case-insensitive header checks for "dat" or "code" add a leading apostrophe,
                    ' so Excel keeps the value as text instead of converting it to a date or
                    ' number.
                    If (dg1.Columns(j1).HeaderText.ToLower().Contains("dat")) Then
                        xlws.Cells(i + 2, j1 + 1) = "'" & dg1.Item(j1, i).Value.ToString
                    Else
                        xlws.Cells(i + 2, j1 + 1) = dg1.Item(j1, i).Value.ToString
                    End If
                    If (dg1.Columns(j1).HeaderText.ToLower().Contains("code")) Then
                        xlws.Cells(i + 2, j1 + 1) = "'" & dg1.Item(j1, i).Value.ToString
                    End If
                Next
            Next
            xlws.Cells.EntireColumn.AutoFit()
            ' Resolved against the process's current directory, so the saved location depends on
            ' it.
            Dim fileName As String = System.IO.Path.GetFullPath("report.xls")
            xlws.SaveAs(fileName)
            xlWb.Close()
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlWb)
            releaseObject(xlws)
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & fileName & """")
        Catch ex As Exception
            If xlApp IsNot Nothing Then
                Try
                    ' Suppressing alerts keeps Quit from stopping at a save prompt for the unsaved
                    ' workbook; errors during this cleanup are ignored.
                    xlApp.DisplayAlerts = False
                    xlApp.Quit()
                Catch
                End Try
                releaseObject(xlApp)
            End If
            MsgBox("  Excel Export Error " & ex.ToString)
        End Try

    End Sub
    Public Sub init()
        saveMaster.Visible = True
        pur_gb1.Enabled = False
        rat.Text = 0
        amt.Text = 0
        ttax.Text = 0
        SGSTamt.Text = 0
        CGSTamt.Text = 0
        IGSTamt.Text = 0
        SGSTrat.Text = 0
        CGSTrat.Text = 0
        IGSTrat.Text = 0
        purQt.Text = 0
        RefNo.Text = "NA"
        grnNo.Text = ""
        po_no.Text = ""
        TyNa.Text = ""
        crem.Text = "NA"
        tno.Text = "NA"
        cAdd.Text = ""
        invDetail.Text = "NA"
        OtherLess1.Text = ""
        OtherAmt1.Text = 0
        OtherLess2.Text = ""
        OtherAmt2.Text = 0
        OtherLess3.Text = ""
        OtherAmt3.Text = 0
        ' Binding both grids to an empty DataSet clears their displayed rows.
        Dim dss As New DataSet
        dg1.DataSource = dss
        dg2.DataSource = dss
        bag.Text = "1"
        qt.Text = "0"
        totB.Text = "0"
        totQ.Text = "0"
        vno.Text = "0"
        cBuy.Text = ""
        comm.Text = ""
        fAmt.Text = "0"
        net.Text = "0"
        ttax.Text = "0"
    End Sub
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        init()
        saveMaster.Visible = True
        pur_gb1.Visible = True
        pur_gb1.Enabled = False
        Dim ds As New DataSet
        Try
            st = "select  PurchaseId from PurchaseMaster order by PurchaseId"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            ' r receives the number of rows Fill loaded and bounds the loop below; the list is
            ' cleared first so repeated clicks do not duplicate ids.
            r = adp.Fill(ds, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ds = New DataSet
            dg1.DataSource = ds
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub

End Class
