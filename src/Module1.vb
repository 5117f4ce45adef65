' Holds the program's shared state as public module fields: one OLE DB connection to Store.mdb, an
' adapter, several DataSets, and many string and integer fields that forms read and write. The
' helpers here use that state. loadTables opens and closes the shared connection to list the table
' names, and LedgerId reuses the connection and overwrites the shared fields st and r. Other
' helpers fill 1-based lookup arrays, close Excel after a failed export, and total the selected
' grid cells.
Imports System.Data.OleDb
Module Module1
    Public st As String = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=Store.mdb"
    ''' <summary>
    ''' The connection is built once from the initial value of st, so later reassignments of st, as
    ''' in LedgerId, do not change it.
    ''' </summary>
    Public cn As OleDbConnection = New OleDbConnection(st)

    Public adp As OleDbDataAdapter = New OleDbDataAdapter()
    Public dsDepo As DataSet = New DataSet()
    Public ds As DataSet = New DataSet(), ds1 As DataSet = New DataSet(), ds2 As DataSet = New DataSet(), ds3 As DataSet = New DataSet(), pds As DataSet = New DataSet()

    Public cmd As OleDbCommand
    Public tables() As String
    Public r, p As Integer
    Public uuid, uuname, utype, QPst, CH, sPrint, startDat, stPrint As String
    Public [Type] As String
    ''' <summary>
    ''' initItem fills these arrays starting at index 1, so index 0 stays Nothing.
    ''' </summary>
    Public sitem(12) As String, sblock(9) As String, smonth(12) As String, mon(12) As String
    Public NoOfSite As Integer
    Public BYear As String = "2022"
    Public CashPurLimit As Long = 5000
    Public LastPurRepoPeriod As String = ""
    Public Email As String = ""
    Public uptoFlag As Integer = 0
    Public LastIssRepoPeriod As String = ""
    Public LastDamRepoPeriod As String = ""

    Public Sub loadTables()
        Dim dt As DataTable
        Dim cnt As Integer
        If cn.State = ConnectionState.Closed Then cn.Open()
        dt = cn.GetSchema("tables")
        cnt = dt.Rows.Count
        ' ReDim gives cnt+1 slots, so the last entry stays Nothing. With 4 tables, tables(0..3)
        ' get names and tables(4) is empty.
        ReDim tables(cnt)
        For i As Integer = 0 To cnt - 1
            ' Column 2 of a row in the Tables schema is TABLE_NAME.
            tables(i) = dt.Rows(i)(2)
        Next
        ' The connection is closed here even if it was already open on entry.
        cn.Close()
    End Sub
    Public Sub initItem()
        sblock(1) = "Bankura_I"
        sblock(2) = "Bankura_II"
        sblock(3) = "Municipality"
        sblock(4) = "Onda"
        sblock(5) = "Borjora"
        smonth(1) = "Jan."
        smonth(2) = "Feb."
        smonth(3) = "Mar."
        smonth(4) = "Apr."
        smonth(5) = "May."
        smonth(6) = "Jun."
        smonth(7) = "Jul."
        smonth(8) = "Aug."
        smonth(9) = "Sept."
        smonth(10) = "Oct."
        smonth(11) = "Nov."
        smonth(12) = "Dec."
    End Sub

    ''' <summary>
    ''' After a failed Excel export: quits the Excel that was left running, without asking to
    ''' save, and shows the error.
    ''' </summary>
    Public Sub excelExportFailed(ByVal app As Microsoft.Office.Interop.Excel.Application, ByVal ex As Exception)
        If app IsNot Nothing Then
            app.DisplayAlerts = False
            app.Quit()
        End If
        MsgBox(" Excel Export Error " & ex.ToString)
    End Sub

    Public Function LedgerId(ByVal ln As String) As Integer
        Try
            ' st is reused as the query text, and r below keeps the matched row count for callers.
            st = "select * from Ledger  where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If (r <> 0) Then
                ' Val returns 0 for non-numeric text. No match also gives 0, and after an error
                ' the function returns its default of 0.
                LedgerId = Val(ds.Tables("cha").Rows(0).Item(0).ToString)
            Else
                LedgerId = 0
            End If
        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' The "Sum of Selected" job of the grids: each selected cell on a line of Sum_Display, then
    ''' their total, as PurchaseRice's dgSum_Click does.
    ''' </summary>
    Public Sub sumSelected(ByVal dg As DataGridView)
        Dim c As Integer = dg.GetCellCount(DataGridViewElementStates.Selected)
        If c = 0 Then Exit Sub
        MessageBox.Show("No of cells selected=" & c)
        ' Passing True also counts cells that are not displayed.
        If dg.AreAllCellsSelected(True) Then
            MessageBox.Show("All cells are selected." & c, "Selected Cells")
            Exit Sub
        End If
        Try
            Dim str As New Text.StringBuilder
            Dim tot As Double = 0
            For i As Integer = 0 To c - 1
                str.Append("Item " & (i + 1) & " : " & dg.SelectedCells(i).Value.ToString)
                ' Adding the string converts it to Double. A cell whose Value is Nothing, or one
                ' with non-numeric text, throws and lands in the Catch, so no window is shown.
                tot = tot + 0 + dg.SelectedCells(i).Value.ToString
                str.Append(Environment.NewLine)
            Next
            ' Format returns text, which is converted back to Double after rounding to five
            ' decimals. For example, cells 1.5 and 2.25 give Total:(2) = 3.75.
            tot = Format(tot, "0.00000")
            str.Append("Total:(" & c & ") = " & tot)
            Dim ds As New Sum_Display
            ds.t1.Text = str.ToString
            ds.Text = "Selected Cells Values."
            ds.Show()
        Catch ex As Exception
            MsgBox("Invalid Data.")
        End Try
    End Sub

End Module
