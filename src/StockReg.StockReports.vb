Imports System.Data.OleDb

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the rows for the stock report of one item at one site. It first checks that
    ''' CommoLocation has opening data for the pair. It then copies the pair's dated rows in the
    ''' chosen range into RateAmtTempNew, labels them, and opens RepotPRINT with a query over that
    ''' table.
    ''' </summary>
    Private Sub comStoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Or evaluates both sides, and an empty site or item stops the method before any database
        ' work.
        If God.Text = "" Or cnam.Text = "" Then
            MsgBox("Empty Data, Site Name or Item Name.")
        Else

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' OLE DB binds "?" parameters by position, not by name, so the item must be added
                ' before the site to match Commodity=? and Location=?.
                st = "select count(*) from CommoLocation where Commodity=? and Location=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cnam.Text)
                cmd.Parameters.AddWithValue("?", God.Text)
                If CInt(cmd.ExecuteScalar()) = 0 Then
                    MsgBox("Opening Data Not Present.")
                    ' This Exit Sub is inside the Try, so the Finally still closes the connection.
                    Exit Sub
                End If
                ' RateAmtTempNew is emptied first, so it holds only this run's rows. The update
                ' below has no WHERE and relies on that.
                st = "delete from RateAmtTempNew"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' For site "Main" and item "Rice", fName is "Main_Rice", and the query below reads
                ' from StockMain_RiceTemp.
                Dim fName As String = "" & God.Text & "_" & cnam.Text & ""

                Dim vchno As String
                Dim AmtOpen As Double, AmtPur As Double, AmtSale As Double, AmtTrni As Double, AmtNetwt As Double
                Dim Qopen As Double, QtOpen As Double, QTareOpen As Double
                Dim Qins As Double, QtIns As Double, QtTrni As Double
                Dim Qrec As Double, QtRec As Double, QTareRec As Double
                Dim Qsale As Double, QtSale As Double

                ' The table name is concatenated without brackets. cdate turns the text dates into
                ' dates, so both ends of the range are inclusive and rows come back in date order
                ' rather than text order.
                st = "select * from Stock" & fName & "Temp where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                Dim ds34 As New DataSet
                Dim r4 As Integer = adp.Fill(ds34, "cha")
                Dim startItm As String = God.Text
                ' fName is reused here. From now on it holds only the item name, and it becomes
                ' the first value of each inserted row.
                fName = cnam.Text

                For i = 0 To r4 - 1
                    ' Each row has its own Try. A row that fails, for example because a null
                    ' column makes CDbl("") throw, shows a message and is skipped, and the loop
                    ' goes on with the next row.
                    Try

                        ' The seventeen values are read by column position 0 to 16 of select *.
                        ' Their meaning depends on the Temp table's column order, not on these
                        ' variable names.
                        vchno = ds34.Tables("cha").Rows(i).Item(0).ToString
                        AmtOpen = CDbl(ds34.Tables("cha").Rows(i).Item(1).ToString)
                        QTareOpen = CDbl(ds34.Tables("cha").Rows(i).Item(2).ToString)
                        QtOpen = CDbl(ds34.Tables("cha").Rows(i).Item(3).ToString)

                        AmtPur = CDbl(ds34.Tables("cha").Rows(i).Item(4).ToString)
                        QTareRec = CDbl(ds34.Tables("cha").Rows(i).Item(5).ToString)
                        QtRec = CDbl(ds34.Tables("cha").Rows(i).Item(6).ToString)

                        Qrec = CDbl(ds34.Tables("cha").Rows(i).Item(7).ToString)


                        Qsale = CDbl(ds34.Tables("cha").Rows(i).Item(8).ToString)
                        QtSale = CDbl(ds34.Tables("cha").Rows(i).Item(9).ToString)
                        AmtSale = CDbl(ds34.Tables("cha").Rows(i).Item(10).ToString)

                        Qins = CDbl(ds34.Tables("cha").Rows(i).Item(11).ToString)
                        QtIns = CDbl(ds34.Tables("cha").Rows(i).Item(12).ToString)

                        Qopen = CDbl(ds34.Tables("cha").Rows(i).Item(13).ToString)

                        AmtTrni = CDbl(ds34.Tables("cha").Rows(i).Item(14).ToString)
                        QtTrni = CDbl(ds34.Tables("cha").Rows(i).Item(15).ToString)

                        AmtNetwt = CDbl(ds34.Tables("cha").Rows(i).Item(16).ToString)

                        ' The insert is positional. It has eighteen parameters, then a literal '',
                        ' then the nineteenth parameter, then five more literals, so the
                        ' AddWithValue calls below must stay in exactly this order.
                        st = "Insert into RateAmtTempNew values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'',?,'','','','','')"
                        cmd = New OleDbCommand(st, cn)
                        ' Item name first and site second. vchno, read from column 0, is the last
                        ' value added and fills the slot after the first literal ''.
                        cmd.Parameters.AddWithValue("?", fName)
                        cmd.Parameters.AddWithValue("?", startItm)
                        cmd.Parameters.AddWithValue("?", AmtOpen)
                        cmd.Parameters.AddWithValue("?", QTareOpen)
                        cmd.Parameters.AddWithValue("?", QtOpen)
                        cmd.Parameters.AddWithValue("?", AmtPur)
                        cmd.Parameters.AddWithValue("?", QTareRec)
                        cmd.Parameters.AddWithValue("?", QtRec)
                        cmd.Parameters.AddWithValue("?", Qrec)
                        cmd.Parameters.AddWithValue("?", Qsale)
                        cmd.Parameters.AddWithValue("?", QtSale)
                        cmd.Parameters.AddWithValue("?", AmtSale)
                        cmd.Parameters.AddWithValue("?", Qins)
                        cmd.Parameters.AddWithValue("?", QtIns)
                        cmd.Parameters.AddWithValue("?", Qopen)
                        cmd.Parameters.AddWithValue("?", AmtTrni)
                        cmd.Parameters.AddWithValue("?", QtTrni)
                        cmd.Parameters.AddWithValue("?", AmtNetwt)
                        cmd.Parameters.AddWithValue("?", vchno)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                Next
                ' Every row in the table gets the same label. For example, Rice at site Main from
                ' 01/04 to 30/04 gives "Rice in Main" and "01/04 To 30/04".
                st = "update RateAmtTempNew set Commodity=?,FromDate=?,Remark=' Stock Report '"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cnam.Text & " in " & God.Text)
                cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
                cmd.ExecuteNonQuery()
                ' [Type] and stPrint are set before RepotPRINT is created.
                [Type] = "weekALLDate"
                stPrint = "select * from RateAmtTempNew order by cdate(ToDate)"

                Dim fs As New RepotPRINT
                ' Show returns at once without waiting for the form, so the Finally closes the
                ' connection straight after the form appears.
                fs.Show()

            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the item, site and unit fields and binds dg1 to a new empty DataSet.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        cnam.Text = ""
        God.Text = ""
        uni1.Text = ""
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    ''' <summary>
    ''' Rebuilds the stock table for every commodity and location pair in CommoLocation.
    ''' createStockFile runs for each pair, stockCommNew then runs for each name collected, and
    ''' finally the stock table is refilled with those names.
    ''' </summary>
    Private Sub StockAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Slot 0 stays unused. Three pairs give arr.Length 4, with names in arr(1) to arr(3).
        ReDim arr(0)
        Dim index As Integer = 0

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        ds1 = New DataSet
        st = "select * from CommoLocation"
        adp = New OleDbDataAdapter(st, cn)
        ' startDat comes from the first row of the whole table. createStockFile reads each pair's
        ' own start date again.
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            cn.Close()
            Exit Sub
        End If

        ' An exception from any pair stops both loops. The code after the Finally still runs,
        ' using only the names collected before the failure.
        Try

            Dim Commod As String

            ' order by 1 sorts on the first selected column, so arr is grouped by commodity in
            ' alphabetical order.
            st = "select distinct Commodity from CommoLocation order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")
            For i = 0 To r2 - 1
                Commod = ds2.Tables("cha").Rows(i).Item(0).ToString


                st = "select distinct Location from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commod)
                Dim ds As New DataSet
                Dim r1 As Integer = adp.Fill(ds, "cha")
                For k = 0 To r1 - 1
                    Dim Narration As String = ds.Tables("cha").Rows(k).Item(0).ToString
                    Dim Item As String = Commod
                    ' createStockFile needs the connection opened above and sets the wait cursor
                    ' itself.
                    createStockFile(Narration, Item)
                    index = index + 1
                    ReDim Preserve arr(index)
                    arr(index) = "" & Narration & "_" & Item & ""
                Next
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try

        ' The Finally reset the cursor, so it is set to wait again for the slower stockCommNew
        ' pass.
        Cursor = Cursors.WaitCursor

        ' One failure here shows a message and leaves the whole method. The stock table below is
        ' then neither cleared nor refilled.
        For i = 1 To arr.Length - 1
            Try

                Dim fName As String = arr(i)
                stockCommNew(fName)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Cursor = Cursors.Default
                Exit Sub
            End Try
        Next

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The stock table is cleared and refilled so it lists only this run's names. It is
            ' cleared even when arr holds no names.
            st = "delete from stock"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For i = 1 To arr.Length - 1
                Dim locat As String = arr(i)
                ' Each name is stored as location_commodity, and the other four columns get fixed
                ' defaults.
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", locat)
                cmd.ExecuteNonQuery()
            Next
            MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reloads arr from the stock table, calls stockCopyLocatNew, then opens RepotPRINT for every
    ''' listed name.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' No Open is called here. A DataAdapter opens a closed connection for Fill and closes
            ' it again afterwards.
            st = "select * from stock order by Item_Name"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds3 As New DataSet
            Dim r3 As Integer = adp.Fill(ds3, "cha")
            If r3 = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If

            ' As in the build methods, slot 0 is unused. Two stock rows give arr(1) and arr(2),
            ' taken from column 0 of each row.
            ReDim arr(0)
            Dim c As Integer = 0
            For j = 0 To r3 - 1
                c = c + 1
                ReDim Preserve arr(c)
                arr(c) = ds3.Tables("cha").Rows(j).Item(0).ToString
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' This is reached only when arr holds at least one name, because an empty stock table or
        ' an exception leaves the method earlier.
        stockCopyLocatNew()
        [Type] = "weekALLSite"
        stPrint = "select * from RateAmtTempNew order by Commodity"
        Dim fs As New RepotPRINT
        fs.Show()

    End Sub


    ''' <summary>
    ''' Same flow as StockAll_Click, but limited to the site in God, with one name built for each
    ''' commodity stored at that site.
    ''' </summary>
    Private Sub StockSiteBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If God.Text = "" Then
            MsgBox("Empty Site.")
        Else
            ReDim arr(0)
            Dim index As Integer = 0

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ds1 = New DataSet
            st = "select * from CommoLocation  where Location=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' The site's first row only confirms that opening data exists. Each commodity's
                ' start date is read again in createStockFile.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Balance Data Not Present.")
                cn.Close()
                Exit Sub
            End If

            Try

                st = "select distinct Commodity from CommoLocation where Location=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
                Dim ds2 As New DataSet
                Dim r2 As Integer = adp.Fill(ds2, "cha")
                For i = 0 To r2 - 1
                    Dim Narration As String = God.Text
                    Dim Item As String = ds2.Tables("cha").Rows(i).Item(0).ToString
                    createStockFile(Narration, Item)
                    index = index + 1
                    ReDim Preserve arr(index)
                    arr(index) = "" & Narration & "_" & Item & ""
                Next

            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
                Cursor = Cursors.Default
            End Try

            Cursor = Cursors.WaitCursor

            For i = 1 To arr.Length - 1
                Try

                    Dim fName As String = arr(i)
                    ' A failure here ends the method, so the stock table keeps its previous
                    ' contents.
                    stockCommNew(fName)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
            Next

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from stock"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                For i = 1 To arr.Length - 1
                    Dim locat As String = arr(i)
                    st = "insert into stock values(?,'',0,0,0)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", locat)
                    cmd.ExecuteNonQuery()
                Next

                MsgBox("Successfully Stock Register Created.")
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
                Cursor = Cursors.Default
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Runs the same three stages for the single item and site in the form.
    ''' </summary>
    Private Sub StockDateWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If cnam.Text = "" Or God.Text = "" Then
            MsgBox("Empty Item-Name or Site-Name.")
        Else
            ReDim arr(0)
            Dim index As Integer = 0

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=? and Location=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                cn.Close()
                Exit Sub
            End If

            Dim Commod As String
            Dim Loc As String
            Try
                Loc = God.Text
                Commod = cnam.Text
                ' If this throws, arr keeps only slot 0, so both loops below are skipped. The
                ' stock table is still emptied, and the success message is still shown.
                createStockFile(Loc, Commod)
                index = index + 1
                ReDim Preserve arr(index)
                arr(index) = "" & Loc & "_" & Commod & ""

            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
                Cursor = Cursors.Default
            End Try

            Cursor = Cursors.WaitCursor

            ' This loop runs at most once, because arr gets at most one name.
            For i = 1 To arr.Length - 1
                Try

                    Dim fName As String = arr(i)
                    stockCommNew(fName)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
            Next

            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from stock"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                For i = 1 To arr.Length - 1
                    Dim locat As String = arr(i)
                    st = "insert into stock values(?,'',0,0,0)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", locat)
                    cmd.ExecuteNonQuery()
                Next

                MsgBox("Successfully Stock Register Created.")
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
                Cursor = Cursors.Default
            End Try

        End If
    End Sub


End Class
