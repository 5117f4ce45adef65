' Builds a per-day stock register for one commodity at each of its locations, then records the
' built registers in the stock table. The click handler opens the shared connection in Module1 and
' finds every location for the commodity. For each location it calls createStockFile, which
' rebuilds a bracketed table named from the location and commodity. That table gets an opening row
' plus daily sums from purchases, inbound transfers, issues, outbound transfers and shortages. The
' methods pass data through Module1 fields (cn, st, adp, cmd, ds1, r, startDat), so each query
' overwrites what the previous one left there.
Imports System.Math
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the register table for location lnam and commodity lchh, keeping one row per date
    ''' (SDate is the primary key). It expects Module1.cn to be open already, because it never opens
    ''' or closes the connection itself.
    ''' </summary>
    Sub createStockFile(ByVal lnam As String, ByVal lchh As String)

        Dim ds, ds1 As DataSet
        Dim OpeQty As Double
        Dim ro As Integer
        Dim sdat As String
        Dim rate As Double
        Dim qt As String
        Dim qt2 As String
        Dim recadd As Integer
        Dim recupd As Integer
        Dim busqty As Double
        ' Validation happens before any query, so a location or commodity name with a forbidden
        ' character throws here and no table is touched.
        Dim tbl As String = StockTableName(lnam, lchh)


        ' busqty and rate are never changed below, so the opening row always gets 0 in OpeBag,
        ' OpeRat and OpeAmt (rate * OpeQty = 0).
        OpeQty = 0.0

        rate = 0.0
        busqty = 0.0

        ' Reads the opening record for this pair. If there is no row, startDat keeps whatever
        ' value it held before (from the caller or from an earlier location) and OpeQty stays 0.
        Module1.ds1 = New DataSet
        Module1.st = "select * from CommoLocation  where Commodity=? and Location=?"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
        If Module1.r <> 0 Then
            ' The columns are read by position: column 3 is the start date and column 2 is the
            ' opening quantity.
            Module1.startDat = Module1.ds1.Tables("cha").Rows(0).Item(3).ToString
            OpeQty = CDbl(Module1.ds1.Tables("cha").Rows(0).Item(2).ToString)
        End If

        ' The cursor is not restored in this method; the caller's Finally block resets it.
        Me.Cursor = Cursors.WaitCursor
        ' Any failure of CREATE, including a table that already exists, falls through to emptying
        ' the table, so each run starts from an empty table. If the delete also fails, the
        ' exception goes up to the caller.
        Try
            'create table if not existed
            Module1.st = "CREATE TABLE " + tbl + "(SDate text primary key,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number)"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()
        Catch ex As Exception
            Module1.st = "delete from " + tbl
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()
        End Try
        ' The opening row is keyed by startDat. A null start date becomes an empty string here and
        ' in every date filter below.
        Module1.st = "insert into " + tbl + " values(?," + CStr(busqty) + "," + CStr(OpeQty) + "," + CStr(rate) + "," + CStr(rate * OpeQty) + ",0,0,0,0,0,0,0,0)"
        Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
        Module1.cmd.Parameters.AddWithValue("@SDate", If(Module1.startDat, ""))
        recadd = Module1.cmd.ExecuteNonQuery()

        ' Sums purchases per date in the inclusive range from startDat to dp.Text. Both sides pass
        ' through cdate, so the text dates are compared as dates.
        Module1.st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and Location=? and cdate(Purchase_Date)>=cdate(?) and cdate(Purchase_Date)<=cdate(?) group by Purchase_Date"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromDate", If(Module1.startDat, ""))
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet
        Dim r As Integer = Module1.adp.Fill(ds, "cha")

        ' This is an update-then-insert per date. For example, purchases of 10 on the opening date
        ' add 10 to that row's PurQty and PurAmt. A date with no row yet gets a new row holding 10
        ' in PurQty and PurAmt, with 0 elsewhere.
        For ro = 0 To r - 1
            sdat = ds.Tables("cha").Rows(ro).Item(0).ToString
            qt = ds.Tables("cha").Rows(ro).Item(1).ToString
            Module1.st = "Update " + tbl + " set PurQty=PurQty+" + CStr(qt) + ",PurAmt=PurAmt+" + CStr(qt) + " where  SDate=?"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
            recupd = Module1.cmd.ExecuteNonQuery()


            ' A zero row count means the date had no row yet, so a new row is inserted instead.
            ' This keeps one row per date and avoids a primary-key clash.
            If recupd = 0 Then
                Module1.st = "insert into " + tbl + " values(?,0,0,0,0," + CStr(0) + "," + CStr(qt) + "," + CStr(0) + "," + CStr(qt) + ",0,0,0,0)"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
                Module1.cmd.ExecuteNonQuery()
            End If

        Next

        ' Inbound transfers (ToSite is this location) are summed per date. They add to PurQty and
        ' PurRat, and PurAmt is left alone.
        Module1.st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and ToSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToSite", lnam)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromDate", If(Module1.startDat, ""))
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet
        r = Module1.adp.Fill(ds, "cha")

        For ro = 0 To r - 1
            sdat = ds.Tables("cha").Rows(ro).Item(0).ToString
            qt = ds.Tables("cha").Rows(ro).Item(1).ToString
            Module1.st = "Update " + tbl + " set PurQty=PurQty+" + CStr(qt) + ",PurRat=PurRat+" + CStr(qt) + " where  SDate=?"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
            recupd = Module1.cmd.ExecuteNonQuery()
            If recupd = 0 Then
                Module1.st = "insert into " + tbl + " values(?,0,0,0,0," + CStr(0) + "," + CStr(qt) + "," + CStr(qt) + "," + CStr(0) + ",0,0,0,0)"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
                Module1.cmd.ExecuteNonQuery()
            End If

        Next

        ' Issues from this location add to IssQty and IssAmt for each date.
        Module1.st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and Location=?  and cdate(Issue_Date)>=cdate(?) and cdate(Issue_Date)<=cdate(?) group by Issue_Date"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromDate", If(Module1.startDat, ""))
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds1 = New DataSet
        r = Module1.adp.Fill(ds1, "cha")

        For ro = 0 To r - 1
            sdat = ds1.Tables("cha").Rows(ro).Item(0).ToString
            qt2 = ds1.Tables("cha").Rows(ro).Item(1).ToString
            Module1.st = "Update " + tbl + " set IssQty=IssQty+" + CStr(qt2) + ",IssAmt=IssAmt+" + CStr(qt2) + " where  SDate=?"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
            recupd = Module1.cmd.ExecuteNonQuery()


            If recupd = 0 Then
                Module1.st = "insert into " + tbl + " values(?,0,0,0,0,0,0,0,0," + CStr(0) + "," + CStr(qt2) + "," + CStr(0) + "," + CStr(qt2) + ")"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
                Module1.cmd.ExecuteNonQuery()
            End If
        Next


        ' Outbound transfers (FromSite is this location) add to IssQty and IssRat.
        Module1.st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromSite", lnam)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromDate", If(Module1.startDat, ""))
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds1 = New DataSet
        r = Module1.adp.Fill(ds1, "cha")

        For ro = 0 To r - 1
            sdat = ds1.Tables("cha").Rows(ro).Item(0).ToString
            qt2 = ds1.Tables("cha").Rows(ro).Item(1).ToString
            Module1.st = "Update " + tbl + " set IssQty=IssQty+" + CStr(qt2) + ",IssRat=IssRat+" + CStr(qt2) + " where  SDate=?"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
            recupd = Module1.cmd.ExecuteNonQuery()


            If recupd = 0 Then
                Module1.st = "insert into " + tbl + " values(?,0,0,0,0,0,0,0,0," + CStr(0) + "," + CStr(qt2) + "," + CStr(qt2) + "," + CStr(0) + ")"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
                Module1.cmd.ExecuteNonQuery()
            End If
        Next

        ' Shortages add the same sum to both IssBag and IssQty. So IssQty collects all three
        ' outgoing sources, while IssAmt, IssRat and IssBag each receive only one source.
        Module1.st = "select tDate,sum(Qty) from ShortageMaster m, ShortageItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(tDate)>=cdate(?) and cdate(tDate)<=cdate(?) group by tDate"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromSite", lnam)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@FromDate", If(Module1.startDat, ""))
        Module1.adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds1 = New DataSet
        r = Module1.adp.Fill(ds1, "cha")

        For ro = 0 To r - 1
            sdat = ds1.Tables("cha").Rows(ro).Item(0).ToString
            qt2 = ds1.Tables("cha").Rows(ro).Item(1).ToString
            Module1.st = "Update " + tbl + " set IssBag=IssBag+" + CStr(qt2) + ",IssQty=IssQty+" + CStr(qt2) + " where  SDate=?"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
            recupd = Module1.cmd.ExecuteNonQuery()


            If recupd = 0 Then
                Module1.st = "insert into " + tbl + " values(?,0,0,0,0,0,0,0,0," + CStr(qt2) + "," + CStr(qt2) + "," + CStr(0) + "," + CStr(0) + ")"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@SDate", sdat)
                Module1.cmd.ExecuteNonQuery()
            End If
        Next


    End Sub
    ''' <summary>
    ''' Builds "Stock" + location + "_" + commodity and wraps it in brackets. For example, "Depot A"
    ''' and "Rice" give [StockDepot A_Rice]. Brackets, period, exclamation mark, backtick and
    ''' control characters are rejected with ArgumentException, because they would break out of or
    ''' corrupt the bracketed identifier.
    ''' </summary>
    Private Function StockTableName(ByVal lnam As String, ByVal lchh As String) As String
        Dim nam As String = "Stock" + lnam + "_" + lchh
        For Each c As Char In nam
            If c = "["c OrElse c = "]"c OrElse c = "."c OrElse c = "!"c OrElse c = "`"c OrElse Char.IsControl(c) Then
                Throw New ArgumentException("Invalid stock table name: " + nam)
            End If
        Next
        Return "[" + nam + "]"
    End Function
    ''' <summary>
    ''' Runs the whole build for the commodity typed in cnam. It rebuilds each location's table,
    ''' calls stockCommNew for each entry, then replaces the contents of the stock table.
    ''' </summary>
    Private Sub StockItemBased_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ro, i, j, r As Integer
        Dim lcnam, lchh As String
        Dim arg As String
        If (cnam.Text = "") Then
            MsgBox("Empty Item Name.")
            Exit Sub
        End If

        ' Slot 0 of arr is never filled; entries start at index 1, so arr.Length - 1 equals the
        ' number of locations processed.
        ReDim arr(0)
        j = 0

        If Module1.cn.State = ConnectionState.Closed Then
            Module1.cn.Open()
        End If
        Module1.ds1 = New DataSet
        Module1.st = "select * from CommoLocation  where Commodity=?"
        Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
        Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
        Module1.r = Module1.adp.Fill(Module1.ds1, "cha")

        ' Only checks that some opening data exists for the commodity. Each call to
        ' createStockFile reloads startDat for its own location.
        If Module1.r <> 0 Then
            Module1.startDat = Module1.ds1.Tables("cha").Rows(0).Item(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            Module1.cn.Close()
            Exit Sub
        End If
        ' An exception from any location stops the loop. Locations already added to arr still go
        ' through the later steps.
        Try
            Module1.st = "select distinct Location from CommoLocation where Commodity=?"
            Module1.adp = New OleDbDataAdapter(Module1.st, Module1.cn)
            Module1.adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)

            Dim ds As New DataSet
            r = Module1.adp.Fill(ds, "cha")
            For ro = 0 To r - 1
                lcnam = ds.Tables("cha").Rows(ro).Item(0).ToString
                lchh = cnam.Text
                createStockFile(lcnam, lchh)
                j = j + 1
                ReDim Preserve arr(j)
                ' The stored name is location_commodity, without the "Stock" prefix or the
                ' brackets used for the table name.
                arr(j) = lcnam + "_" + lchh
            Next ro
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Module1.cn.Close()
            Me.Cursor = Cursors.Default
        End Try


        Me.Cursor = Cursors.WaitCursor
        ' Each entry is wrapped in its own Try with an empty Catch, so a failure for one location
        ' is ignored and the rest still run.
        For i = 1 To arr.Length - 1
            Try
                arg = arr(i)
                stockCommNew(arg)
            Catch ex As Exception

            End Try
        Next i

        Try
            If Module1.cn.State = ConnectionState.Closed Then Module1.cn.Open()
            ' The stock table is cleared and refilled from arr, so it lists only the locations
            ' built in this run.
            Module1.st = "delete from stock"
            Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            For i = 1 To arr.Length - 1
                arg = arr(i)
                ' Each entry gets its name, an empty string and three zeros.
                Module1.st = "insert into stock values(?,'',0,0,0)"
                Module1.cmd = New OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.Parameters.AddWithValue("@Name", arg)
                Module1.cmd.ExecuteNonQuery()
            Next i
            MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Module1.cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub


End Class
