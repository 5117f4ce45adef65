' Builds stock valuation reports in the RateAmtTemp table and opens RepotPRINT on them, and also
' handles the commodity lookup and the detail filter query. The three button handlers share one
' pattern. Each clears RateAmtTemp, takes the opening date from the first CommoLocation row, and
' then for each commodity key sums opening stock, purchases and issues since that date. From these
' it derives a closing quantity and an averaged rate, inserts one row, and finally stamps a report
' header and sets the shared Type and stPrint fields before showing the report. The handlers reuse
' the form-level cn, st, cmd, adp, ds1 and r fields, overwriting them in turn. details_Click
' builds a UNION query from the location and commodity boxes, escaping each value with
' QuoteLiteral, and passes the query to filter.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reports one row per commodity-and-location pair. It also rebuilds CommoLocationTemp from
    ''' CommoLocation and writes each computed closing quantity back into the copy's OpeningQty.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click


        Try
            Me.Cursor = Cursors.WaitCursor
            ' The connection is opened only if it is closed. The Finally block closes it on every
            ' exit, including the Exit Sub in the "Opening Data Not Present" branch, because Exit
            ' Sub inside a Try still runs Finally.
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' If either the delete or the insert throws, as happens when CommoLocationTemp does
            ' not exist yet, the Catch creates the table with SELECT INTO as a copy of
            ' CommoLocation.
            Try
                st = "delete from CommoLocationTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "Insert into CommoLocationTemp select * from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                st = "select * into CommoLocationTemp from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End Try

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            If r <> 0 Then
                ' The fourth column (index 3) of the first CommoLocation row becomes startDat.
                ' Later queries use it as the lower bound for purchase and issue dates and in the
                ' report's FromDate text.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            st = "select Commodity&' * '&Location from CommoLocation"
            ' Each key has the form "Commodity * Location^Unit". The loop splits it at the first
            ' "^", so "Rice * Store1^kg" gives iname "Rice * Store1" and loc "kg", which means loc
            ' holds the unit text.
            st = "select Commodity&' * '&Location&'^'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rowCount As Integer = adp.Fill(ds, "cha")

            Dim amt, qty As Double
            Dim iname As String
            Dim i As Integer
            For i = 0 To rowCount - 1
                Dim isue, purch, openn, Openncno, nrate As Double
                ' VB locals declared inside a loop body without an initializer keep their value
                ' from the previous iteration. This explicit reset stops one row's totals from
                ' leaking into the next row.
                openn = 0 : purch = 0 : isue = 0 : Openncno = 0 : nrate = 0
                Dim loc As String

                Dim locat As String = ds.Tables("cha").Rows(i).Item(0).ToString
                iname = locat.Substring(0, locat.IndexOf("^"))
                loc = locat.Substring(locat.IndexOf("^") + 1)
                ' SUM always returns exactly one row, holding Null when nothing matches. So
                ' Rows(0) exists, and the "" test (DBNull.ToString) leaves openn at 0 for an item
                ' with no opening stock.
                st = "select sum(OpeningQty) from CommoLocation where Commodity&' * '&Location=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                Dim ds2 As New DataSet
                Dim r1 As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' The string result is converted implicitly to Double, so this relies on late
                    ' conversion being allowed and on the current culture's number format.
                    openn = ds2.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", iname)
                    Dim dsCno As New DataSet
                    Dim r1cno As Integer = adp.Fill(dsCno, "cha")
                    If r1cno <> 0 Then
                        ' The second column (index 1) of the first CommoNot row matching iname is
                        ' used as the opening rate. When there is no match, Openncno stays 0.
                        Openncno = dsCno.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                Dim rate As Single
                ' Totals the purchased quantity and averages the purchase rate over purchases on
                ' or after startDat. cdate is applied to both sides so that dates stored as text
                ' compare as dates rather than as strings.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity&' * '&Location=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds1 As New DataSet
                Dim r2 As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then

                    purch = ds1.Tables("cha").Rows(0).Item(0).ToString
                    nrate = ds1.Tables("cha").Rows(0).Item(1).ToString

                End If
                ' Issued quantity since startDat, matched on the same composite key. A Null sum
                ' leaves isue at 0.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity&' * '&Location=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds3 As New DataSet
                Dim r3 As Integer = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    isue = ds3.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Closing quantity is opening plus purchased minus issued, rounded to three
                ' decimals through Format. For example, 10 + 5.5 − 3.25 gives 12.250.
                qty = Format(openn + purch - isue, "0.000")
                ' The rate is the plain mean of the opening rate and the average purchase rate,
                ' rounded to two decimals. Opening rate 40 and purchase rate 46 give 43.00, so amt
                ' = 12.25 × 43 = 526.75.
                rate = Format((Openncno + nrate) / 2, "0.00")

                amt = qty * rate

                ' qty, rate and amt are passed as parameters. OleDb binds "?" markers by position,
                ' so the parameters must be added as iname, qty, rate, amt, then loc.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                cmd.Parameters.AddWithValue("?", qty)
                cmd.Parameters.AddWithValue("?", rate)
                cmd.Parameters.AddWithValue("?", amt)
                cmd.Parameters.AddWithValue("?", loc)
                cmd.ExecuteNonQuery()
                ' Stores the closing quantity as the new OpeningQty in the temporary copy, matched
                ' on the same "Commodity * Location" key used for the totals.
                st = "update CommoLocationTemp set OpeningQty=" & qty & " where Commodity&' * '&Location=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                cmd.ExecuteNonQuery()

            Next
            ' Runs once after the loop, so every inserted row gets the same ToDate label and a
            ' FromDate period such as "<startDat> To <dp2 text>".
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' Appends the Title to each name with fixed spacing, giving for example "Rice * Store1
            ' in   kg". The report sorts on this combined text.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Type and stPrint are form-level values set just before RepotPRINT is created. Show
            ' is non-modal, so the Finally block closes cn as soon as the report window has
            ' opened.
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"


            Dim s As New RepotPRINT

            s.Show()


        Catch ex As Exception
            ' Any failure in the sequence is shown as the full exception text. Rows already
            ' written to RateAmtTemp stay as they are.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Reports one row per commodity key, with totals taken across all locations. Only commodities
    ''' that had a purchase or an issue since the opening date are listed.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click


        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            st = "select distinct Commodity from CommoLocation"
            ' The distinct list is built from Commodity and Unit together. A commodity stored with
            ' two different units therefore gives two iterations with the same iname and the same
            ' totals.
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rowCount As Integer = adp.Fill(ds, "cha")

            Dim amt, qty As Double
            Dim iname, rateOpcno As String
            Dim i As Integer
            For i = 0 To rowCount - 1
                Dim isue, purch, openn, rateOp, rateGrn As Double
                Dim rate As Single
                openn = 0 : purch = 0 : isue = 0 : rateOp = 0 : rateGrn = 0

                Dim locat As String = ds.Tables("cha").Rows(i).Item(0).ToString
                ' Splits at the first "*": "Rice*kg" gives iname "Rice" and rateOpcno "kg".
                ' rateOpcno is then written as the row's Title.
                iname = locat.Substring(0, locat.IndexOf("*"))
                rateOpcno = locat.Substring(locat.IndexOf("*") + 1)
                ' Without a location condition, this sums the opening quantity for the commodity
                ' over every location.
                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                Dim ds2 As New DataSet
                Dim r1 As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openn = ds2.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", iname)
                    Dim dsCno As New DataSet
                    Dim r1cno As Integer = adp.Fill(dsCno, "cha")
                    If r1cno <> 0 Then
                        rateOp = dsCno.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                Dim purchFlag As Integer = 0
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds1 As New DataSet
                Dim r2 As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then

                    purch = ds1.Tables("cha").Rows(0).Item(0).ToString
                    rateGrn = ds1.Tables("cha").Rows(0).Item(1).ToString
                    purchFlag = 1
                End If
                Dim issueFlag As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds3 As New DataSet
                Dim r3 As Integer = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    isue = ds3.Tables("cha").Rows(0).Item(0).ToString
                    issueFlag = 1
                End If

                ' Unlike the per-location report, the quantity is not rounded here. Opening 10,
                ' purchased 5.5 and issued 3.25 give 12.25.
                qty = (openn + purch - isue)
                rate = Format((rateOp + rateGrn) / 2, "0.00")

                amt = qty * rate
                ' A row is inserted when either sum is non-zero. Purchased 0 with issued 2 is
                ' inserted, while purchased 0 with issued 0 is skipped and left for Button8.
                If Not (purch = 0 And isue = 0) = True Then
                    ' qty, rate and amt are embedded as text in the SQL. Only the name and the
                    ' title are bound, in that order, to the two "?" markers.
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & qty & "," & rate & "," & amt & ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", iname)
                    cmd.Parameters.AddWithValue("?", rateOpcno)
                    cmd.ExecuteNonQuery()
                End If

            Next

            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"


            Dim s As New RepotPRINT

            s.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Same computation as Button7, but it keeps the complementary set: commodities with no
    ''' purchases and no issues since the opening date. The report therefore lists stock that did
    ''' not move.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            st = "select distinct Commodity from CommoLocation"
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rowCount As Integer = adp.Fill(ds, "cha")

            Dim amt, qty As Double
            Dim iname, rateOpcno As String
            Dim i As Integer
            For i = 0 To rowCount - 1
                Dim isue, purch, openn, rateOp, rateGrn As Double
                Dim rate As Single
                openn = 0 : purch = 0 : isue = 0 : rateOp = 0 : rateGrn = 0

                Dim locat As String = ds.Tables("cha").Rows(i).Item(0).ToString
                iname = locat.Substring(0, locat.IndexOf("*"))
                rateOpcno = locat.Substring(locat.IndexOf("*") + 1)
                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                Dim ds2 As New DataSet
                Dim r1 As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openn = ds2.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", iname)
                    Dim dsCno As New DataSet
                    Dim r1cno As Integer = adp.Fill(dsCno, "cha")
                    If r1cno <> 0 Then
                        rateOp = dsCno.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                Dim purchFlag As Integer = 0
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds1 As New DataSet
                Dim r2 As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then

                    purch = ds1.Tables("cha").Rows(0).Item(0).ToString
                    rateGrn = ds1.Tables("cha").Rows(0).Item(1).ToString
                    purchFlag = 1
                End If
                Dim issueFlag As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iname)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds3 As New DataSet
                Dim r3 As Integer = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    isue = ds3.Tables("cha").Rows(0).Item(0).ToString
                    issueFlag = 1
                End If

                ' With purch and isue both 0 on every inserted row, qty equals the opening
                ' quantity.
                qty = (openn + purch - isue)
                ' For rows this report keeps, rateGrn is 0, so the rate is half the opening rate.
                ' An opening rate of 40 gives 20.00.
                rate = Format((rateOp + rateGrn) / 2, "0.00")

                amt = qty * rate
                ' This is the exact negation of Button7's condition, so each commodity key appears
                ' in exactly one of the two reports.
                If purch = 0 And isue = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & qty & "," & rate & "," & amt & ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", iname)
                    cmd.Parameters.AddWithValue("?", rateOpcno)
                    cmd.ExecuteNonQuery()
                End If

            Next

            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"


            Dim s As New RepotPRINT

            s.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Fill opens and closes cn on its own when cn is closed, so this lookup needs no explicit
    ''' Open. It shows the fifth column (index 4) of the first matching row in uni1, and it
    ''' overwrites the shared ds1 and r.
    ''' </summary>
    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        st = "select * from CommoLocation where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            MsgBox("Invalid Commodity.")
        End If
    End Sub


    ''' <summary>
    ''' Both "" and "NA" count as no filter in either box. The four branches pick the query and a
    ''' Type code that describes its column shape.
    ''' </summary>
    Private Sub details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles details.Click
        Me.Cursor = Cursors.WaitCursor
        ' This local Type hides the form-level Type field for the rest of the method. The report's
        ' Type value is therefore not changed here.
        Dim Type As Integer = 0
        ' With no filters, only PurchaseItem and SiteToSiteItem are combined. Issue_ItemRetu rows
        ' are included only in the filtered branches.
        If (God.Text = "" Or God.Text = "NA") And (cnam.Text = "" Or cnam.Text = "NA") Then
            Type = 1
            st = "select GRNno,Commodity,Location from PurchaseItem union select GRNno,Commodity,ToLocation from SiteToSiteItem "
        ElseIf (God.Text <> "" And God.Text <> "NA") And (cnam.Text <> "" And cnam.Text <> "NA") Then
            ' With both filters, all three sources return GRNno, Commodity and Location, the same
            ' shape as the unfiltered case, so Type is again 1.
            Type = 1
            st = "select  GRNno,Commodity,Location from PurchaseItem where Commodity='" & QuoteLiteral(cnam.Text) & "' and Location='" & QuoteLiteral(God.Text) & "' " & _
                 " union select GRNno,Commodity,ToLocation from SiteToSiteItem  where Commodity='" & QuoteLiteral(cnam.Text) & "' and ToLocation='" & QuoteLiteral(God.Text) & "' " & _
                 " union select GRNno,Commodity,Location from Issue_ItemRetu  where Commodity='" & QuoteLiteral(cnam.Text) & "' and Location='" & QuoteLiteral(God.Text) & "'"
        ElseIf (cnam.Text = "" Or cnam.Text = "NA") Then
            ' With only a location, Type 2 returns GRNno and Commodity. UNION drops duplicate
            ' pairs across the three sources.
            Type = 2
            st = "select GRNno,Commodity from PurchaseItem where Location='" & QuoteLiteral(God.Text) & "' " & _
                 "  union select GRNno,Commodity from SiteToSiteItem  where ToLocation='" & QuoteLiteral(God.Text) & "' " & _
                 "union select  GRNno,Commodity from Issue_ItemRetu where Location='" & QuoteLiteral(God.Text) & "'"
        Else
            ' With only a commodity, Type 3 returns GRNno and the location column.
            Type = 3
            st = "select  GRNno,Location from PurchaseItem where Commodity='" & QuoteLiteral(cnam.Text) & "' " & _
                 "union select  GRNno,ToLocation from SiteToSiteItem where Commodity='" & QuoteLiteral(cnam.Text) & "'  " & _
                 "union select  GRNno,Location from Issue_ItemRetu where Commodity='" & QuoteLiteral(cnam.Text) & "'"
        End If
        ' filter receives the SQL text and the local Type code, which tells it which column layout
        ' the query returns.
        filter(st, Type)


    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can be placed between quotes in a SQL literal, for
    ''' example O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
