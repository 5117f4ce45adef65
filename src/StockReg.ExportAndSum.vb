' Adds two actions to the StockReg form: one sums the values of the selected cells in dg1 and
' shows them in a Sum_Display window, and the other exports dg1 to an Excel workbook through COM
' interop and then opens it. The export writes the headers in row 1 and the data from row 2. On
' both the success and failure paths, its Excel objects are passed to releaseObject.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports excel = Microsoft.Office.Interop.Excel


Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Private Sub dgSum_Click(sender As System.Object, e As System.EventArgs) Handles dgSum.Click
        Dim numselected As Integer
        ' When no cell is selected, the handler does nothing.
        numselected = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If numselected > 0 Then
            MessageBox.Show("No of cells selected=" & numselected)
            ' When every cell is selected, only a message is shown and no sum is built.
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & numselected, "Selected Cells")
            Else
                Dim sb As New System.Text.StringBuilder

                Try
                    Dim Sum As Double = 0
                    For i As Integer = 0 To numselected - 1
                        sb.Append("Item " & (i + 1) & " : " & Me.dg1.SelectedCells(i).Value.ToString)
                        ' The cell text is converted implicitly to Double. A non-numeric or empty
                        ' cell throws, and so does a cell whose Value is Nothing, so the Catch
                        ' below shows "Invalid Data." and no window opens.
                        Sum = Sum + (Me.dg1.SelectedCells(i).Value.ToString)
                        sb.Append(System.Environment.NewLine)

                    Next
                    ' Format rounds to five decimals as a string, and the result is converted back
                    ' to Double, so 1.234567 becomes 1.23457 and 2.5 stays 2.5.
                    Sum = Format(Sum, "0.00000")
                    sb.Append("Total:(" & numselected & ") = " & Sum)

                    Dim f As New Sum_Display
                    f.t1.Text = sb.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()
                    f.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' GC.Collect in the Finally block runs whether or not the release throws.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub exp_excel_Click(sender As System.Object, e As System.EventArgs) Handles exp_excel.Click
        Dim ExcelObj As excel.Application = Nothing
        Dim Exbook As excel.Workbook = Nothing
        Dim Exsheet As excel.Worksheet = Nothing
        Try

            Dim Missing As Object = System.Reflection.Missing.Value
            ExcelObj = New excel.Application
            Exbook = ExcelObj.Workbooks.Add(Missing)
            Exsheet = CType(Exbook.Sheets("sheet1"), excel.Worksheet)

            For coloum As Integer = 0 To dg1.ColumnCount - 1
                Exsheet.Cells(1, coloum + 1) = dg1.Columns(coloum).HeaderText
            Next
            ' Grid row r goes to Excel row r + 2 because Excel is 1-based and row 1 holds the
            ' headers. The loop stops before the grid's last row.
            For row As Integer = 0 To dg1.RowCount - 2
                For coco As Integer = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as text. Columns whose
                    ' header contains "dat" or "code" get it.
                    If dg1.Columns(coco).HeaderText.ToLower.Contains("dat") = True Then
                        Exsheet.Cells(row + 2, coco + 1) = "'" & dg1.Item(coco, row).Value.ToString
                    Else
                        Exsheet.Cells(row + 2, coco + 1) = dg1.Item(coco, row).Value.ToString
                    End If
                    If dg1.Columns(coco).HeaderText.ToLower.Contains("code") = True Then
                        Exsheet.Cells(row + 2, coco + 1) = "'" & dg1.Item(coco, row).Value.ToString
                    End If
                Next

            Next

            Exsheet.Cells.EntireColumn.AutoFit()
            ' The path resolves against the process's current working directory.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            Exsheet.SaveAs(reportPath)
            Exbook.Close()
            ExcelObj.Quit()
            releaseObject(ExcelObj)
            releaseObject(Exbook)
            releaseObject(Exsheet)
            ExcelObj = Nothing
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            If ExcelObj IsNot Nothing Then
                Try
                    ' Alerts are turned off so that Quit does not prompt to save the unsaved
                    ' workbook.
                    ExcelObj.DisplayAlerts = False
                    ExcelObj.Quit()
                Catch
                End Try
                releaseObject(Exsheet)
                releaseObject(Exbook)
                releaseObject(ExcelObj)
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
