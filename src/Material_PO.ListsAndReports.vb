' Lists and reports material purchase orders on a form that shares the class-level st, adp, ds1
' and r between handlers, so each handler sets them before reading them. Dropdowns refill from
' distinct database values when clicked. Report buttons build a join of Material_PO_Master and
' Material_PO_Item, filtered by the dat1 to dat2 period and optionally by vendor, commodity or
' site, and pass the SQL to showMaster to bind dg1. Choosing a PO number loads its header into the
' text fields, then its lines through showItem, which also totals them. nct and fun spell a whole
' number in words into w. The grid can be exported to an Excel file or its selected cells summed.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Text
Imports System.Net.Mail

Partial Public Class Material_PO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the vendor address from the first matching row, trying Material_PO_MasterOLD only when
    ''' Material_PO_Master has no row for that vendor.
    ''' </summary>
    Private Sub woVen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woVen.SelectedIndexChanged

        Try
            Dim ds1 As New DataSet
            Dim query As String = "select * from Material_PO_Master " + _
            "where Vendor=?"

            adp = New OleDbDataAdapter(query, cn)
            ' OleDb binds ? placeholders by position, so the parameter name is not used; only the
            ' order of the Add calls matters.
            adp.SelectCommand.Parameters.AddWithValue("@Vendor", woVen.Text)
            r = adp.Fill(ds1, "challan")
            ' r is the row count returned by Fill; zero triggers the fallback, which fills the
            ' same "challan" table.
            If r = 0 Then
                query = "select * from Material_PO_MasterOLD " + _
           "where Vendor=?"

                adp = New OleDbDataAdapter(query, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Vendor", woVen.Text)
                r = adp.Fill(ds1, "challan")


            End If
            ' Column index 3 is the address. If neither table has the vendor, Rows(0) throws and
            ' the catch shows the message instead.
            woAdd.Text = ds1.Tables("challan").Rows(0).Item(3)

        Catch ex As Exception

            MsgBox("Empty/Duplicate Field or Database  Read/write Error ")
        End Try


    End Sub
    ''' <summary>
    ''' Appends the words for a value from 1 to 99 to w using the arrays teen, u and t. For example,
    ''' 15 gives teen(5), 7 gives u(7), 40 gives t(4) and 47 gives t(4) &amp; " " &amp; u(7). Ten
    ''' matches no teen case, so it takes the multiple-of-ten branch and gives t(1).
    ''' </summary>
    Sub fun(ByVal n As Integer) 'unit and tenth
        If n > 10 And n < 20 Then
            w += teen(n Mod 10)
        Else
            If n > 0 And n < 10 Then
                w += u(n)
            Else
                If n Mod 10 = 0 Then
                    ' In VB, / is floating division, and Int drops the fraction, so 47 / 10 = 4.7
                    ' becomes 4.
                    w += t(Int(n / 10))
                Else
                    w += t(Int(n / 10)) & " " & u(n Mod 10)
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Spells n in Indian grouping by peeling off crore (10,000,000), lakh (100,000), thousand and
    ''' hundred in turn, reducing n by Mod after each. For example, 12345678 gives fun(1) " Crore ",
    ''' then fun(23) " Lac ", then fun(45) " Thousand ", then fun(6) " Hundred ", then fun(78). w is
    ''' appended to and never cleared here, so words build up across calls unless w is emptied
    ''' first.
    ''' </summary>
    Public Sub nct(ByVal n As Integer)
        If (n > 9999999 And n < 1000000000) Then
            fun(Int(n / 10000000))
            w += " Crore "
            n = n Mod 10000000
        End If
        If (n > 99999 And n < 10000000) Then
            fun(Int(n / 100000))
            w += " Lac "
            n = n Mod 100000
        End If

        If (n > 999 And n < 100000) Then
            fun(Int(n / 1000))
            w += " Thousand "
            n = n Mod 1000
        End If
        If (n > 99 And n < 1000) Then
            fun(Int(n / 100))
            w += " Hundred "
            n = n Mod 100
        End If

        ' Skips a zero remainder, such as the one left by 500, so no word is added for an empty
        ' tens-and-units part.
        If n <> 0 Then
            fun(n)

        End If


    End Sub
    ''' <summary>
    ''' Rebuilds the commodity list on every click. Clearing first keeps repeated clicks from adding
    ''' the same entries twice.
    ''' </summary>
    Private Sub poItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles poItem.Click
        Try
            st = "select distinct Commodity from Material_PO_Item"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "bill")
            poItem.Items.Clear()
            For i = 0 To r - 1
                poItem.Items.Add(ds1.Tables("bill").Rows(i).Item(0))
            Next

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Runs the given SQL and binds dg1 to the resulting "chal" table, with the row count shown in
    ''' co.
    ''' </summary>
    Public Sub showMaster(ByVal st As String)
        Try
            Dim ds1 As New DataSet()

            ' Binding the still-empty dataset first clears the old results, so a query with no
            ' rows leaves the grid blank rather than showing stale data.
            dg1.DataSource = ds1
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "chal")

            ' Any nonzero r is treated as True, so any returned row counts as a hit.
            If r Then
                dg1.DataSource = ds1
                dg1.DataMember = "chal"
                co.Text = r
            Else
                MsgBox("No Data Found.")
            End If
        Catch ex As Exception
            MsgBox("Duplicate WO No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same as showMaster, but also totals the lines of Material_PO_Item: column 3 the quantity,
    ''' column 5 the amount and columns 11 to 13 the GST amounts.
    ''' </summary>
    Public Sub showItem(ByVal st As String)
        Try
            Dim ds1 As New DataSet()
            Dim i As Integer
            Dim mtot As Double
            Dim mqty As Double
            Dim mtax As Double


            dg1.DataSource = ds1
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "chal")

            If r Then
                dg1.DataSource = ds1
                dg1.DataMember = "chal"
                mtot = 0
                mqty = 0
                For i = 0 To r - 1


                    ' Adding a string to a Double relies on implicit conversion, so an empty or
                    ' non-numeric amount or quantity throws and ends in the catch. The tax columns
                    ' use Val instead, which treats such text as 0.
                    mtot += ds1.Tables("chal").Rows(i).Item(5).ToString
                    mqty += ds1.Tables("chal").Rows(i).Item(3).ToString
                    mtax += Val(ds1.Tables("chal").Rows(i).Item(11).ToString) + Val(ds1.Tables("chal").Rows(i).Item(12).ToString) + Val(ds1.Tables("chal").Rows(i).Item(13).ToString)
                Next
                ' Amounts are shown with two decimals and quantity with three; for example, line
                ' quantities 2.5 and 1.25 show as "3.750".
                woTamt.Text = (Format(mtot, "0.00"))
                woQty.Text = (Format(mqty, "0.000"))
                tamt.Text = woTamt.Text
                ttax.Text = Format(mtax, "0.00")
                co.Text = r
            Else
                MsgBox("No Data Found.")

            End If
        Catch ex As Exception
            MsgBox("Duplicate WO No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Lists every PO with its lines. The join gives one grid row per item line, and the master
    ''' columns repeat on each line.
    ''' </summary>
    Private Sub allM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles allM.Click

        st = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where m.PO_NO=i.PO_NO order by m.PO_NO"

        showMaster(st)

    End Sub

    Private Sub Period_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Period.Click
        ' cdate turns both the stored PO_DATE and the typed dates into dates, so the inclusive
        ' between compares dates rather than text. Doubling single quotes keeps the typed text
        ' inside its SQL literal.
        st = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where cdate(PO_DATE) between cdate('" _
        & dat1.Text.Replace("'", "''") & "') and cdate('" & dat2.Text.Replace("'", "''") & "') and m.PO_NO=i.PO_NO order by m.PO_NO"

        showMaster(st)
    End Sub
    ''' <summary>
    ''' Same period report, limited to the chosen vendor; it stops early if no vendor is chosen.
    ''' </summary>
    Private Sub repo_supl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles repo_supl.Click

        If woVen.Text = "" Then
            MsgBox("Vendor not Selected.")
            Exit Sub
        End If
        st = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where cdate(PO_DATE) between cdate('" _
       & dat1.Text.Replace("'", "''") & "') and cdate('" & dat2.Text.Replace("'", "''") & "') and  Vendor='" & woVen.Text.Replace("'", "''") & "' and m.PO_NO=i.PO_NO order by m.PO_NO"

        showMaster(st)

    End Sub

    ''' <summary>
    ''' Same period report, limited to the chosen commodity.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemBase.Click

        If poItem.Text = "" Then
            MsgBox("Item not Selected.")
            Exit Sub
        End If
        st = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where cdate(PO_DATE) between cdate('" _
       & dat1.Text.Replace("'", "''") & "') and cdate('" & dat2.Text.Replace("'", "''") & "') and  Commodity='" & poItem.Text.Replace("'", "''") & "' and m.PO_NO=i.PO_NO order by m.PO_NO"

        showMaster(st)

    End Sub

    ''' <summary>
    ''' Same period report, limited to the chosen delivery site.
    ''' </summary>
    Private Sub sitebase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sitebase.Click
        If woSit.Text = "" Then
            MsgBox("Site Name not Selected.")
            Exit Sub
        End If
        st = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where cdate(PO_DATE) between cdate('" _
       & dat1.Text.Replace("'", "''") & "') and cdate('" & dat2.Text.Replace("'", "''") & "') and  DeliverSite='" & woSit.Text.Replace("'", "''") & "' and m.PO_NO=i.PO_NO order by m.PO_NO"

        showMaster(st)
    End Sub

    ''' <summary>
    ''' Copies the grid's headers and cells into a new workbook, saves it as report.xls in the
    ''' working folder, then opens that file in Excel.
    ''' </summary>
    Private Sub excelCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles excelCon.Click
        Dim xlApp As excel.Application = Nothing
        Try

            Dim NullVal As Object = System.Reflection.Missing.Value

            'opens Excel through a reference to a generic Application object 
            xlApp = New excel.Application
            Dim xlbook As excel.Workbook = xlApp.Workbooks.Add(NullVal)
            Dim xlSheet1 As excel.Worksheet = xlbook.Sheets("sheet1")

            Dim i As Integer
            Dim j As Integer


            'for column heading
            For i = 0 To dg1.ColumnCount - 1
                xlSheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Stops one row short of RowCount, leaving out the grid's last row, which is the
            ' new-row placeholder when the grid allows adding rows.
            For j = 0 To dg1.RowCount - 2
                For k = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the text exactly as shown. Date
                    ' columns are not reparsed as dates, and code columns keep their leading
                    ' zeros.
                    If dg1.Columns(k).HeaderText.ToLower.Contains("dat") Then
                        xlSheet1.Cells(j + 2, k + 1) = "'" & dg1.Item(k, j).Value.ToString()
                    Else
                        xlSheet1.Cells(j + 2, k + 1) = dg1.Item(k, j).Value.ToString()
                    End If
                    If dg1.Columns(k).HeaderText.ToLower.Contains("code") Then
                        xlSheet1.Cells(j + 2, k + 1) = "'" & dg1.Item(k, j).Value.ToString()
                    End If

                Next
            Next

            xlSheet1.Cells.EntireColumn.AutoFit()
            ' The full path in the working folder is given, so Excel saves it there and the launch
            ' below opens the same file.
            xlSheet1.SaveAs(Path.GetFullPath("report.xls"))
            ' The workbook is closed and Excel quit before the COM references are released, so no
            ' hidden Excel process keeps the file open when it is relaunched.
            xlbook.Close()
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlbook)
            releaseObject(xlSheet1)

            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' On failure, alerts are turned off before quitting so an unsaved workbook does not
            ' leave Excel waiting on a save prompt.
            If xlApp IsNot Nothing Then
                Try
                    xlApp.DisplayAlerts = False
                    xlApp.Quit()
                Catch
                End Try
                releaseObject(xlApp)
            End If
            MsgBox("Excel Export Error " + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Releases one COM reference. Because obj is passed ByVal, setting it to Nothing clears only
    ''' this local copy. GC.Collect runs in every case so released wrappers are finalized promptly.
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

    ''' <summary>
    ''' Refills the unit list from the distinct units in CommoLocation.
    ''' </summary>
    Private Sub woiUni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiUni.Click


        Try


            st = "select distinct Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "bill")
            woiUni.Items.Clear()
            For i = 0 To r - 1
                woiUni.Items.Add(ds1.Tables("bill").Rows(i).Item(0))
            Next

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Loads every PO number into po_no as text. It has no Handles clause, so it runs only if wired
    ''' to an event some other way.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        Try


            st = "select distinct PO_NO from Material_PO_Master"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "bill")
            po_no.Items.Clear()
            For i = 0 To r - 1
                po_no.Items.Add(ds1.Tables("bill").Rows(i).Item(0).ToString())
            Next

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)

        End Try


    End Sub
    Private Sub pono_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' The union merges commodities from CommoLocation and PurchaseItem and drops duplicates; order
    ''' by 1 sorts on that single column.
    ''' </summary>
    Private Sub woiDes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiDes.Click, Button7.Click

        Try


            st = "select distinct Commodity from CommoLocation union select distinct Commodity from PurchaseItem order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            woiDes.Items.Clear()
            For i = 0 To r - 1
                woiDes.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Takes the unit and unit price of the chosen commodity from columns 4 and 5 of its first
    ''' CommoLocation row. With no match, the unit is blanked and the price set to 0.
    ''' </summary>
    Private Sub woiDes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiDes.SelectedIndexChanged
        Try
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", woiDes.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                woiUni.Text = ds1.Tables("cha").Rows(0).Item(4).ToString()
                woiUpri.Text = ds1.Tables("cha").Rows(0).Item(5).ToString()


            Else
                woiUni.Text = ""
                woiUpri.Text = 0

            End If

        Catch ex As Exception
            MsgBox("Opening Balance not set.")

        End Try
    End Sub
    ''' <summary>
    ''' Steps po_no back one entry. An index below 1, either the first entry (0) or text not in the
    ''' list (-1), stops without change. Setting Text to a list entry selects it, which loads that
    ''' PO through po_no_SelectedIndexChanged_1.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles downMemo.Click

        Dim i As Integer
        Dim c As String

        c = po_no.Text

        If c = "" Or po_no.Items.Count = 0 Then
            Exit Sub
        Else
            i = po_no.Items.IndexOf(c)
            If i < 1 Then
                Exit Sub
            Else
                i = i - 1
                po_no.Text = po_no.Items.Item(i)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Steps po_no forward one entry and stops at the last one.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i As Integer = 0
        Dim c As String


        c = po_no.Text


        If po_no.Items.Count = 0 Then
            Exit Sub

        End If

        ' With empty text the first entry is chosen. Text not in the list gives IndexOf -1, which
        ' the + 1 also turns into the first entry.
        If c = "" Then
            i = 0
        Else
            i = po_no.Items.IndexOf(c)

            If i = po_no.Items.Count - 1 Then
                Exit Sub
            Else
                i = i + 1
            End If
        End If
        po_no.Text = po_no.Items.Item(i)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
    Private Sub woSit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woSit.Click
        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        woSit.Items.Clear()
        For i = 0 To r - 1
            woSit.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next

    End Sub

    Private Sub woSit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woSit.SelectedIndexChanged

    End Sub
    Private Sub woiSit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiSit.Click
        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        woiSit.Items.Clear()
        For i = 0 To r - 1
            woiSit.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
    End Sub

    Private Sub woiSit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiSit.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Amount is quantity times unit price, such as 2.5 × 40 = "100.00". CDbl of empty or
    ''' non-numeric text throws InvalidCastException, which is ignored and leaves the amount
    ''' unchanged.
    ''' </summary>
    Private Sub woiUpri_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiAmt.Click, woiUpri.Leave
        Try
            woiAmt.Text = Format(CDbl(woiQty.Text) * 1 * CDbl(woiUpri.Text), "0.00")
        Catch ex As InvalidCastException
        End Try

    End Sub

    Private Sub woiUpri_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiUpri.TextChanged

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Loads the selected PO. CLng rejects non-numeric text before it is put into the SQL. Columns
    ''' 1 to 16 of the master row fill the header fields in that order, then showItem replaces the
    ''' grid with the PO's lines and totals.
    ''' </summary>
    Private Sub po_no_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles po_no.SelectedIndexChanged
        Try

            Dim ds1 As New DataSet()
            Dim poNo As Long = CLng(po_no.Text)
            st = "select * from Material_PO_Master where Po_NO=" & poNo
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "chal")
            If r Then
                po_Date.Text = ds1.Tables("chal").Rows(0).Item(1).ToString()
                woVen.Text = ds1.Tables("chal").Rows(0).Item(2).ToString()
                woAdd.Text = ds1.Tables("chal").Rows(0).Item(3).ToString()
                woDti.Text = ds1.Tables("chal").Rows(0).Item(4).ToString()
                woSref.Text = ds1.Tables("chal").Rows(0).Item(5).ToString()
                woPterm.Text = ds1.Tables("chal").Rows(0).Item(6).ToString()
                woDelCha.Text = ds1.Tables("chal").Rows(0).Item(7).ToString()
                woInsp.Text = ds1.Tables("chal").Rows(0).Item(8).ToString()
                woSit.Text = ds1.Tables("chal").Rows(0).Item(9).ToString()
                woGst.Text = ds1.Tables("chal").Rows(0).Item(10).ToString()
                woSecDep.Text = ds1.Tables("chal").Rows(0).Item(11).ToString()
                woGterm.Text = ds1.Tables("chal").Rows(0).Item(12).ToString()
                woWord.Text = ds1.Tables("chal").Rows(0).Item(13).ToString()
                woBond.Text = ds1.Tables("chal").Rows(0).Item(14).ToString()
                iBy.Text = ds1.Tables("chal").Rows(0).Item(15).ToString()
                RefNo.Text = ds1.Tables("chal").Rows(0).Item(16).ToString()

                qu = "select * from Material_PO_Item where po_NO=" & poNo
                showItem(qu)

            Else
                MsgBox(" Invalid PO NO.")
                Exit Sub
            End If
            ' tp2 is enabled only after a PO was found, because the invalid-PO branch exits before
            ' this line.
            tp2.Enabled = True

        Catch ex As Exception
            MsgBox("Duplicate WO No. or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        Finally

        End Try

    End Sub
    Private Sub woiUni_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles woiUni.SelectedIndexChanged

    End Sub
    Private Sub poItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles poItem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Makes sure the Photo folder under the program folder exists, then opens SetDocumentPO for
    ''' the current PO number.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveDocu.Click

        If (po_no.Text.Trim = "") Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If


        If po_no.Text <> "" Then
            If Not (Directory.Exists(Application.StartupPath & "\Photo")) Then
                Directory.CreateDirectory(Application.StartupPath & "\Photo")
            End If
            Dim f1 As New SetDocumentPO
            f1.bno = po_no.Text
            f1.Show()

        Else
            MsgBox("PO No Not Given.")
        End If

    End Sub

    Private Sub woTamt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woTamt.Click

    End Sub

    ''' <summary>
    ''' Refills the reference list from the distinct RefNo values, sorted.
    ''' </summary>
    Private Sub RefNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefNo.Click
        Try

            st = "select distinct RefNo from Material_PO_Master order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            RefNo.Items.Clear()
            For i = 0 To r - 1
                RefNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub RefNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefNo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists and sums the values of the selected grid cells in a Sum_Display window. When every
    ''' cell is selected, it only reports the count.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim totalCellsIquery As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        ' Display number of selected cells.
        If totalCellsIquery > 0 Then
            MessageBox.Show("No of cells selected=" & totalCellsIquery)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & totalCellsIquery, "Selected Cells")
            Else
                Try

                    Dim sb As New StringBuilder
                    Dim totalValues As Double = 0

                    For index As Integer = 0 To totalCellsIquery - 1
                        sb.Append("Item " & index + 1 & " : " & dg1.SelectedCells(index).Value.ToString())
                        ' CDbl throws on a null or non-numeric cell, so any such cell in the
                        ' selection ends in "Invalid Data." and no window is shown.
                        totalValues = totalValues + 0 + CDbl(dg1.SelectedCells(index).Value.ToString())
                        sb.Append(Environment.NewLine)
                    Next

                    ' Formatting to a string and assigning it back to the Double rounds the total
                    ' to five decimals; for example, 3.234567 becomes 3.23457.
                    totalValues = Format(totalValues, "0.00000")
                    sb.Append("Total:" & "(" & totalCellsIquery & ")" & " = " & totalValues)

                    Dim f1 As New Sum_Display
                    f1.t1.Text = sb.ToString
                    f1.Text = "Selected Cells Values."
                    f1.Show()
                    f1.Show()


                Catch : MsgBox("Invalid Data.")
                End Try
            End If

        End If
    End Sub


End Class
