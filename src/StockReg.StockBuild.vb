' Builds day-by-day stock registers and a period summary from them, and shows a report based on
' that summary. stockCommNew reads one stock table in date order and writes a temporary table with
' one row per day, where each day's closing balance becomes the next day's opening balance.
' stockCopyLocatNew reads those temporary tables for each name in arr over the range dp1 to dp2
' and writes one summary row per name into RateAmtTempNew. Button2_Click fills arr from the stock
' table, runs the summary, then sets [Type] and stPrint before showing RepotPRINT. StockReg_Load
' fills the God and cnam lists.
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Stock{chh}Temp from stock{chh}, starting at the first row's date. Day 0 copies the
    ''' first row whole, and each later day gets zero or one source row. cn is closed in Finally on
    ''' every path, including the early Exit Sub when there is no opening row.
    ''' </summary>
    Public Sub stockCommNew(ByVal chh As String)
        Try
            Dim com() As commNew
            Dim dd As String
            Dim d1, d2 As Date
            Dim ds1 As New DataSet
            Dim kk As Integer
            Dim sdd, purBagd, purQtyd, purRatd, purAmtd, issBagd, issQtyd, issRatd, issAmtd As String

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' CREATE throws when the table already exists, and the handler then empties it
                ' instead, so either way the table starts empty.
                Try
                    st = "CREATE TABLE Stock" & chh & "Temp (SDate text ,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number,CloBag number,CloQty number,CloRat number,CloAmt number)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from Stock" & chh & "Temp"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                ' An empty startDat reads the whole history; otherwise the two positional
                ' parameters are bound in order, startDat first and dp.Text second.
                If startDat = "" Then
                    st = "select * from stock" & chh & " order by cdate(SDate)"
                Else
                    st = "select * from stock" & chh & " where cdate(SDate)>=cdate(?) and cdate(SDate)<=cdate(?)   order by cdate(SDate)"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                If startDat <> "" Then
                    adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
                End If
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                ' The first row supplies the opening balance, so with no rows there is nothing to
                ' chain from and the method stops.
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try

            dd = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")

            d1 = ds1.Tables("cha").Rows(0).Item(0).ToString
            d2 = Now.Date

            Dim dh As Date

            ' If the first row is dated the 1st and today is the 4th, DateDiff gives 3 and kk is
            ' 4, so com(0) to com(3) are built and inserted.
            kk = 1 + DateDiff(DateInterval.Day, d1, d2)
            ReDim com(kk)

            ' Closing is opening plus purchases minus issues, applied the same way to every column
            ' including rate, e.g. bags 10 + 5 - 3 = 12.
            com(0).sdat = ds1.Tables("cha").Rows(0).Item(0).ToString
            com(0).opeBag = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString)
            com(0).opeQty = CDbl(ds1.Tables("cha").Rows(0).Item(2).ToString)
            com(0).opeRat = CDbl(ds1.Tables("cha").Rows(0).Item(3).ToString)
            com(0).opeAmt = CDbl(ds1.Tables("cha").Rows(0).Item(4).ToString)

            com(0).purBag = CDbl(ds1.Tables("cha").Rows(0).Item(5).ToString)
            com(0).purQty = CDbl(ds1.Tables("cha").Rows(0).Item(6).ToString)
            com(0).purRat = CDbl(ds1.Tables("cha").Rows(0).Item(7).ToString)
            com(0).purAmt = CDbl(ds1.Tables("cha").Rows(0).Item(8).ToString)
            com(0).issBag = CDbl(ds1.Tables("cha").Rows(0).Item(9).ToString)
            com(0).issQty = CDbl(ds1.Tables("cha").Rows(0).Item(10).ToString)
            com(0).issRat = CDbl(ds1.Tables("cha").Rows(0).Item(11).ToString)
            com(0).issAmt = CDbl(ds1.Tables("cha").Rows(0).Item(12).ToString)
            com(0).cloBag = com(0).opeBag + com(0).purBag - com(0).issBag
            com(0).cloQty = com(0).opeQty + com(0).purQty - com(0).issQty
            com(0).cloRat = com(0).opeRat + com(0).purRat - com(0).issRat
            com(0).cloAmt = com(0).opeAmt + com(0).purAmt - com(0).issAmt

            Dim k, j, i As Integer
            ' p is the index of the next unread source row (row 0 is already used) and j is the
            ' row count from the fill.
            p = 1
            j = r
            For i = 1 To kk - 1
                dh = d1.AddDays(i)
                ' The day key is the date's short date string, so it depends on the current
                ' culture.
                dd = dh.ToShortDateString
                ' Once the rows run out, sdd is set to the generated day and the movements to
                ' zero, so the match branch below applies with nothing added.
                If p < j Then
                    sdd = ds1.Tables("cha").Rows(p).Item(0).ToString
                    purBagd = ds1.Tables("cha").Rows(p).Item(5).ToString
                    purQtyd = ds1.Tables("cha").Rows(p).Item(6).ToString
                    purRatd = ds1.Tables("cha").Rows(p).Item(7).ToString
                    purAmtd = ds1.Tables("cha").Rows(p).Item(8).ToString
                    issBagd = ds1.Tables("cha").Rows(p).Item(9).ToString
                    issQtyd = ds1.Tables("cha").Rows(p).Item(10).ToString
                    issRatd = ds1.Tables("cha").Rows(p).Item(11).ToString
                    issAmtd = ds1.Tables("cha").Rows(p).Item(12).ToString
                Else
                    sdd = dd
                    purBagd = 0
                    purQtyd = 0
                    purRatd = 0
                    purAmtd = 0
                    issBagd = 0
                    issQtyd = 0
                    issRatd = 0
                    issAmtd = 0
                End If

                ' Each day's opening balance is the previous day's closing balance, which is what
                ' chains the register from day 0 to today.
                com(i).sdat = dd
                com(i).opeBag = com(i - 1).cloBag
                com(i).opeQty = com(i - 1).cloQty
                com(i).opeRat = com(i - 1).cloRat
                com(i).opeAmt = com(i - 1).cloAmt
                ' Matching is by exact text, so SDate must be stored in the same format that
                ' ToShortDateString produces under the current culture. If a row is dated later
                ' than the current day, the day gets zero movements and the same row is tried
                ' again the next day. Only one row is used per day, so a second row with the same
                ' date is compared against the following day.
                If dd = sdd Then

                    com(i).purBag = purBagd
                    com(i).purQty = purQtyd
                    com(i).purRat = purRatd
                    com(i).purAmt = purAmtd
                    com(i).issBag = issBagd
                    com(i).issQty = issQtyd
                    com(i).issRat = issRatd
                    com(i).issAmt = issAmtd

                    com(i).cloBag = com(i).opeBag + com(i).purBag - com(i).issBag
                    com(i).cloQty = com(i).opeQty + com(i).purQty - com(i).issQty
                    com(i).cloRat = com(i).opeRat + com(i).purRat - com(i).issRat
                    com(i).cloAmt = com(i).opeAmt + com(i).purAmt - com(i).issAmt
                    p = p + 1
                Else
                    com(i).purBag = 0
                    com(i).purQty = 0
                    com(i).purRat = 0
                    com(i).purAmt = 0
                    com(i).issBag = 0
                    com(i).issQty = 0
                    com(i).issRat = 0
                    com(i).issAmt = 0

                    com(i).cloBag = com(i).opeBag + com(i).purBag - com(i).issBag
                    com(i).cloQty = com(i).opeQty + com(i).purQty - com(i).issQty
                    com(i).cloRat = com(i).opeRat + com(i).purRat - com(i).issRat
                    com(i).cloAmt = com(i).opeAmt + com(i).purAmt - com(i).issAmt

                End If

            Next i


            ' The date goes in as a parameter and the numbers are inlined with Str, which writes a
            ' period as the decimal separator whatever the culture. If one day's insert fails, a
            ' message is shown and the loop goes on to the next day.
            For k = 0 To kk - 1
                Try

                    st = "insert into Stock" & chh & "Temp values(?," & Str(com(k).opeBag) & "," & Str(com(k).opeQty) & "," & Str(com(k).opeRat) & "," & Str(com(k).opeAmt) & "," & Str(com(k).purBag) & "," & Str(com(k).purQty) & "," & Str(com(k).purRat) & "," & Str(com(k).purAmt) & "," & Str(com(k).issBag) & "," & Str(com(k).issQty) & "," & Str(com(k).issRat) & "," & Str(com(k).issAmt) & "," & Str(com(k).cloBag) & "," & Str(com(k).cloQty) & "," & Str(com(k).cloRat) & "," & Str(com(k).cloAmt) & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", com(k).sdat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(com(k).sdat & " * " & chh & "*" & ex.ToString)
                End Try
            Next k

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Empties RateAmtTempNew, then summarises each Stock{name}Temp table over dp1 to dp2 into one
    ''' row. It reads the tables that stockCommNew writes, so those must already be filled. A
    ''' failure on one name shows a message and moves on to the next.
    ''' </summary>
    Public Sub stockCopyLocatNew()
        Try
            Dim c As Integer
            Dim chh, itm As String
            Dim dsC As DataSet
            Dim i As Integer
            Dim ibag, iqty, irat, iamt, pbag, pqty, prat, pamt, ocBag, ocQty, ocRat, ocAmt, ipbag, ipqty, iprat, ipamt As Double
            Dim ii As Integer

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from RateAmtTempNew"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Starts at 1 because Button2_Click leaves arr(0) as an empty slot.
            For c = 1 To arr.Length - 1
                Try

                    chh = arr(c)

                    st = "select * from Stock" & chh & "Temp where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                    dsC = New DataSet
                    i = adp.Fill(dsC, "cha")

                    ' The first row in the range carries the opening balance for the range start.
                    ' With no rows in range, Rows(0) throws and that name is skipped by the inner
                    ' handler.
                    ipbag = CDbl(dsC.Tables("cha").Rows(0).Item(1).ToString)
                    ipqty = CDbl(dsC.Tables("cha").Rows(0).Item(2).ToString)
                    iprat = CDbl(dsC.Tables("cha").Rows(0).Item(3).ToString)
                    ipamt = CDbl(dsC.Tables("cha").Rows(0).Item(4).ToString)

                    pbag = 0
                    pqty = 0
                    prat = 0
                    pamt = 0

                    ibag = 0
                    iqty = 0
                    irat = 0
                    iamt = 0


                    ' Movements are summed over every row in the range. For example, opening 10
                    ' bags, purchases 4 and 6 and issues 5 give a closing of 15.
                    For ii = 0 To i - 1
                        pbag = pbag + CDbl(dsC.Tables("cha").Rows(ii).Item(5).ToString)
                        pqty = pqty + CDbl(dsC.Tables("cha").Rows(ii).Item(6).ToString)
                        prat = prat + CDbl(dsC.Tables("cha").Rows(ii).Item(7).ToString)
                        pamt = pamt + CDbl(dsC.Tables("cha").Rows(ii).Item(8).ToString)
                        ibag = ibag + CDbl(dsC.Tables("cha").Rows(ii).Item(9).ToString)
                        iqty = iqty + CDbl(dsC.Tables("cha").Rows(ii).Item(10).ToString)
                        irat = irat + CDbl(dsC.Tables("cha").Rows(ii).Item(11).ToString)
                        iamt = iamt + CDbl(dsC.Tables("cha").Rows(ii).Item(12).ToString)
                    Next ii

                    ocBag = ipbag + pbag - ibag
                    ocQty = ipqty + pqty - iqty
                    ocRat = iprat + prat - irat
                    ocAmt = ipamt + pamt - iamt

                    ' The name is split at its first underscore, so "Wheat_Store1" gives itm
                    ' "Wheat" and chh "Store1". A name without an underscore makes Substring
                    ' throw, and that name is skipped.
                    itm = chh.Substring(0, chh.IndexOf("_"))
                    chh = chh.Substring(chh.IndexOf("_") + 1)
                    ' The positional parameters bind the after-underscore part first and itm
                    ' second, and the seven trailing columns get empty text.
                    st = "Insert into RateAmtTempNew values(?,?," & Str(ipbag) & "," & Str(ipqty) & "," & Str(iprat) & "," & Str(ipamt) & "," & Str(pbag) & "," & Str(pqty) & "," & Str(prat) & "," & Str(pamt) & "," & Str(ibag) & "," & Str(iqty) & "," & Str(irat) & "," & Str(iamt) & "," & Str(ocBag) & "," & Str(ocQty) & "," & Str(ocRat) & "," & Str(ocAmt) & ",'','','','','','','')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", chh)
                    cmd.Parameters.AddWithValue("?", itm)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                Finally
                End Try
            Next c

            ' Without a WHERE clause, every row inserted above gets the same range text and
            ' remark, so this must run after the loop.
            st = "update RateAmtTempNew set FromDate=?,Remark=' Stock Report '"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each list starts with "NA" followed by the distinct values from PurchaseItem. The connection
    ''' is not opened here because Fill opens a closed connection itself and closes it again.
    ''' </summary>
    Private Sub StockReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select distinct Location from PurchaseItem order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        God.Items.Clear()
        God.Items.Add("NA")
        Dim i As Integer
        For i = 0 To r - 1
            God.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next i

        st = "select distinct Commodity from PurchaseItem order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam.Items.Clear()
        cnam.Items.Add("NA")
        Dim j As Integer
        For j = 0 To r - 1
            cnam.Items.Add(ds1.Tables("cha").Rows(j).Item(0).ToString)
        Next j
    End Sub

    ''' <summary>
    ''' If the stock table is empty, the handler exits before the summary and the report. If the
    ''' read throws, the message is shown and the summary still runs on whatever arr already holds.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim r1 As Integer
            Dim ds1 As DataSet
            st = "select * from stock order by Item_Name"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r1 = adp.Fill(ds1, "cha")
            If r1 = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If

            ReDim arr(0)
            Dim k As Integer = 0

            ' arr grows one slot per row, so three stock rows fill arr(1) to arr(3) in Item_Name
            ' order.
            For i As Integer = 0 To r1 - 1
                k = k + 1
                ReDim Preserve arr(k)
                arr(k) = ds1.Tables("cha").Rows(i).Item(0).ToString
            Next i

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        stockCopyLocatNew()
        [Type] = "weekALL"
        stPrint = "select * from RateAmtTempNew order by Commodity"
        Dim f3 As New RepotPRINT
        f3.Show()
    End Sub

    Private Sub comSto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
