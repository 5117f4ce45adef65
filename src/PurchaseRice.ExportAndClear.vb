' Closes the purchase form, exports grid dg1 to an Excel workbook, and resets the entry controls
' to their defaults. The export drives Excel through COM interop. It fills a worksheet from dg1's
' headers and cells, saves it as report.xls, then closes Excel and hands each COM object to
' releaseObject before reopening the file in Excel. init sets the text boxes to zero, "NA" or
' empty, and binds both grids to an empty DataSet.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Private WithEvents showPost As System.Windows.Forms.Button
    Private WithEvents checkPost As System.Windows.Forms.Button
    Public WithEvents po_no As System.Windows.Forms.ComboBox
    Private WithEvents other_loca As System.Windows.Forms.Button

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Frees the COM reference and forces a garbage collection; any error from the release is
    ''' swallowed, so cleanup does not throw.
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
        Dim oExcel As Excel.Application = Nothing
        Try
            Dim misValue As Object = System.Reflection.Missing.Value
            oExcel = New Excel.ApplicationClass
            Dim oBook As Excel.Workbook
            Dim oSheet As Excel.Worksheet
            Dim index As Integer
            Dim j As Integer

            ' The workbook is added from the default template via Missing.Value, and its worksheet
            ' is looked up by the name "sheet1".
            oBook = oExcel.Workbooks.Add(misValue)
            oSheet = oBook.Sheets("sheet1")
            For index = 0 To dg1.ColumnCount - 1
                ' Headers fill sheet row 1; Excel cells are 1-based, so grid column 0 lands in
                ' sheet column 1.
                oSheet.Cells(1, index + 1) = dg1.Columns(index).HeaderText
            Next


            ' The loop stops at RowCount - 2, so the grid's last row is not exported; grid row 0
            ' goes to sheet row 2, row 1 to row 3.
            For index = 0 To dg1.RowCount - 2

                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the value as text, so date-like cells
                    ' are not reformatted.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        oSheet.Cells(index + 2, j + 1) = "'" & dg1.Item(j, index).Value.ToString
                    Else
                        oSheet.Cells(index + 2, j + 1) = dg1.Item(j, index).Value.ToString
                    End If

                    ' Code columns are rewritten as text too, so a value like 007 keeps its
                    ' leading zeros; a header containing both "dat" and "code" still gets a single
                    ' apostrophe.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        oSheet.Cells(index + 2, j + 1) = "'" & dg1.Item(j, index).Value.ToString
                    End If

                Next

            Next

            oSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the current directory, and the same path is
            ' launched below.
            oSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            oBook.Close()
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
            oExcel = Nothing

            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            ' Any failure passes the exception and the Excel instance on; that instance is Nothing
            ' if creating Excel itself failed.
            excelExportFailed(oExcel, ex)
        End Try
    End Sub
    Sub init()
        saveMaster.Visible = True
        pur_gb1.Enabled = False
        rat.Text = 0
        amt.Text = 0
        ttax.Text = 0

        SGSTamt.Text = 0
        CGSTamt.Text = 0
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

        Dim ds1 As New DataSet
        ' Binding both grids to an empty DataSet leaves them with no rows.
        dg1.DataSource = ds1
        dg2.DataSource = ds1
        bag.Text = "1"
        qt.Text = "0"
        totB.Text = "0"
        totQ.Text = "0"
        vno.Text = "0"
        cBuy.Text = ""
        comm.Text = ""
        CGSTrat.Text = 0

        CGSTamt.Text = 0
        fAmt.Text = "0"
        net.Text = "0"
        ttax.Text = "0"
    End Sub

End Class
