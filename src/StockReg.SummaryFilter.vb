' Builds a per-commodity stock summary. A query passed in as ss picks the commodities. For each
' one, seven Sum(Qty) queries over the purchase, purchase-return, issue, issue-return,
' site-to-site and damage tables give the movements that make up a balance. Each commodity's
' figures become one row in Issue_ItemTemp, which is emptied first, and a second caller query,
' sss, is then bound to dg1. The flagin argument decides whether the commodity name comes from the
' ss rows or from cnam, and whether sums are limited to the God location. The method shares the
' form's cn, st, cmd, adp and stPrint fields and opens and closes cn itself.
Imports System.Data.OleDb
Imports System.Globalization
Imports Microsoft.Office.Interop
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss and sss are complete SQL statements that run as given; flagin is handled for the values 0
    ''' to 3.
    ''' </summary>
    Sub filterSumm(ByVal ss As String, ByVal sss As String, ByVal flagin As Integer)
        ' Binds the grid to an empty DataSet first, so if anything below fails or exits early, the
        ' grid shows nothing from a previous run.
        ds1 = New DataSet
        dg1.DataSource = ds1

        Try
            ' The connection is opened only when it is closed; the Finally block closes it again
            ' on every path out of the Try.
            If cn.State = ConnectionState.Closed Then cn.Open()

            Dim rno As Integer
            Dim ef2 As Integer
            Dim ds2, ds3, ds4, ds4b, ds5, ds5b, ds7, ds8, ds2IR, dsDamage1 As DataSet
            ' The temp table is cleared before ss is checked, so it is also left empty when the
            ' method stops at the no-stock message.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = ss
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            ' Fill returns the number of rows read, which sets how many passes the loop below
            ' makes.
            ef2 = adp.Fill(ds2, "cha")
            If ef2 = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            Dim balStock As Double

            Dim comname, loca, Sp As String
            Dim rno2 As Integer
            For rno = 0 To ef2 - 1
                comname = ""
                loca = ""
                ' Mode 0 takes the commodity from column 0 of the ss row and uses all locations.
                ' Mode 1 takes the commodity from cnam and the location from God, so every pass
                ' uses the same names and ss only sets the pass count. Mode 2 takes the commodity
                ' from the row and the location from God. Mode 3 takes the commodity from cnam and
                ' uses all locations.
                If flagin = 0 Then
                    comname = ds2.Tables("cha").Rows(rno).Item(0).ToString
                End If
                If flagin = 1 Then
                    comname = cnam.Text
                    loca = God.Text
                End If
                If flagin = 2 Then
                    comname = ds2.Tables("cha").Rows(rno).Item(0).ToString
                    loca = God.Text
                End If
                If flagin = 3 Then
                    comname = cnam.Text
                End If
                ' Single quotes are doubled so the names fit inside SQL string literals, e.g. A'B
                ' becomes A''B.
                Dim comnameSql As String = comname.Replace("'", "''")
                Dim locaSql As String = loca.Replace("'", "''")
                Sp = ""
                ' Sp takes column 4 of the first CommoLocation row for the commodity and stays
                ' empty when there is no such row.
                st = "select * from CommoLocation where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds7 = New DataSet
                rno2 = adp.Fill(ds7, "cha")
                If rno2 <> 0 Then
                    Sp = ds7.Tables("cha").Rows(0).Item(4).ToString
                End If

                ' Each Sum query returns one row. When nothing matches, the sum is Null, its
                ' ToString is empty, and the total stays 0.
                If flagin = 0 Then st = "select Sum(Qty) from PurchaseItem  where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from PurchaseItem  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from PurchaseItem  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from PurchaseItem  where Commodity='" + comnameSql + "'"

                adp = New OleDbDataAdapter(st, cn)
                ds4 = New DataSet
                rno2 = adp.Fill(ds4, "cha")
                Dim purStock2 As Double = 0
                If ds4.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' The text of the sum is converted to Double implicitly, using the current
                    ' culture.
                    purStock2 = ds4.Tables("cha").Rows(0).Item(0).ToString
                End If

                If flagin = 0 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds4b = New DataSet
                rno2 = adp.Fill(ds4b, "cha")
                Dim purStock2Retu As Double = 0
                If ds4b.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purStock2Retu = ds4b.Tables("cha").Rows(0).Item(0).ToString
                End If


                If flagin = 0 Then st = "select Sum(Qty) from Issue_Item where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from Issue_Item where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from Issue_Item where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from Issue_Item where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds5 = New DataSet
                rno2 = adp.Fill(ds5, "cha")
                Dim issStock2 As Double = 0

                If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issStock2 = ds5.Tables("cha").Rows(0).Item(0).ToString
                End If

                If flagin = 0 Then st = "select Sum(Qty) from Issue_ItemRetu  where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from Issue_ItemRetu  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from Issue_ItemRetu  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from Issue_ItemRetu  where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds5b = New DataSet
                rno2 = adp.Fill(ds5b, "cha")
                Dim issStock2Retu As Double = 0
                If ds5b.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issStock2Retu = ds5b.Tables("cha").Rows(0).Item(0).ToString
                End If


                ' Incoming transfers match ToLocation in the item table. The outgoing query below
                ' joins SiteToSiteMaster on ID and matches FromLocation instead.
                If flagin = 0 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity='" + comnameSql + "' and ToLocation='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity='" + comnameSql + "' and ToLocation='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds3 = New DataSet
                rno2 = adp.Fill(ds3, "cha")
                Dim siteStockIn2 As Double = 0
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    siteStockIn2 = ds3.Tables("cha").Rows(0).Item(0).ToString
                End If

                If flagin = 0 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity='" + comnameSql + "' and FromLocation='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity='" + comnameSql + "' and FromLocation='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                ds8 = New DataSet
                rno2 = adp.Fill(ds8, "cha")
                Dim siteStockOut2 As Double = 0
                If ds8.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    siteStockOut2 = ds8.Tables("cha").Rows(0).Item(0).ToString
                End If

                Dim issStock56 As Double = 0

                'Issue Commodity change And add commodity again
                If flagin = 1 Or flagin = 2 Then
                    ' Only in modes 1 and 2, this sums the returned quantity of this commodity on
                    ' returns whose issue, found through Issue_MasterRetu, had issued the
                    ' commodity at this location. The value is saved in its own column and does
                    ' not enter balStock.
                    st = "select Sum(Qty) from Issue_ItemRetu where Commodity='" + comnameSql + "' and Return_Id in(select Return_Id from Issue_MasterRetu where Issue_Id in(select Issue_Id from Issue_Item where Commodity='" + comnameSql + "' and Location='" + locaSql + "'))"

                    adp = New OleDbDataAdapter(st, cn)
                    ds2IR = New DataSet
                    Dim crss As Integer = adp.Fill(ds2IR, "cha")
                    If ds2IR.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        issStock56 = ds2IR.Tables("cha").Rows(0).Item(0).ToString
                    End If
                End If

                If flagin = 0 Then st = "select Sum(Qty) from Issue_ItemDamage  where Commodity='" + comnameSql + "'"
                If flagin = 1 Then st = "select Sum(Qty) from Issue_ItemDamage  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 2 Then st = "select Sum(Qty) from Issue_ItemDamage  where Commodity='" + comnameSql + "' and Location='" + locaSql + "'"
                If flagin = 3 Then st = "select Sum(Qty) from Issue_ItemDamage  where Commodity='" + comnameSql + "'"
                adp = New OleDbDataAdapter(st, cn)
                dsDamage1 = New DataSet
                rno2 = adp.Fill(dsDamage1, "cha")
                Dim damageStocktemp As Double = 0
                If dsDamage1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    damageStocktemp = dsDamage1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Format rounds to three decimals and returns text, which is converted back to
                ' Double; for example, 12.34567 becomes 12.346.
                purStock2 = Format(CDbl(purStock2), "0.000")
                issStock2Retu = Format(CDbl(issStock2Retu), "0.000")
                siteStockIn2 = Format(CDbl(siteStockIn2), "0.000")

                purStock2Retu = Format(CDbl(purStock2Retu), "0.000")
                issStock2 = Format(CDbl(issStock2), "0.000")
                siteStockOut2 = Format(CDbl(siteStockOut2), "0.000")


                issStock56 = Format(CDbl(issStock56), "0.000")

                damageStocktemp = Format(CDbl(damageStocktemp), "0.000")

                ' Balance = purchases + issue returns + incoming transfers − purchase returns −
                ' issues − outgoing transfers − damage; for example, 100 + 5 + 20 − 10 − 40 − 15 −
                ' 2 = 58.
                balStock = Format(purStock2 + issStock2Retu + siteStockIn2 - purStock2Retu - issStock2 - siteStockOut2 - damageStocktemp, "0.000")

                balStock = Format(CDbl(balStock), "0.000")
                ' stPrint is overwritten on each pass, so it keeps only the last commodity's text;
                ' it is shown when sss returns no rows.
                stPrint = comname + " => Purchase Qty=" + CStr(purStock2) + Environment.NewLine + "Issue Qty=" + CStr(issStock2) + Environment.NewLine + "Damage Qty=" + CStr(damageStocktemp) + Environment.NewLine + "Balance Qty=" + CStr(balStock)
                ' A failed insert is reported for that item. The item is then missing from the grid
                ' while the loop carries on.
                Try
                    'issStock56
                    st = "insert into Issue_ItemTemp" + " values(0,'" + comnameSql + "','" + Sp.Replace("'", "''") + "','" + locaSql + "'," + purStock2.ToString(CultureInfo.InvariantCulture) + "," + issStock2Retu.ToString(CultureInfo.InvariantCulture) + "," + siteStockIn2.ToString(CultureInfo.InvariantCulture) + "," + issStock2.ToString(CultureInfo.InvariantCulture) + "," + purStock2Retu.ToString(CultureInfo.InvariantCulture) + "," + siteStockOut2.ToString(CultureInfo.InvariantCulture) + "," + damageStocktemp.ToString(CultureInfo.InvariantCulture) + "," + balStock.ToString(CultureInfo.InvariantCulture) + "," + issStock56.ToString(CultureInfo.InvariantCulture) + ",'')"
                    ' The insert relies on the column order of Issue_ItemTemp: a leading 0, the
                    ' commodity, Sp, the location, the eight quantities from purchase through
                    ' balance, issStock56, then empty text. The numbers use the invariant culture,
                    ' so the decimal separator is always a point.
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Stock summary could not be saved for " + comname + ". " + ex.Message)
                End Try
            Next rno
            ' sss runs after the loop, so any read of Issue_ItemTemp in it sees every row written
            ' above.
            st = sss
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            ef2 = adp.Fill(ds2, "cha")

            If ef2 = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If

            dg1.DataSource = ds2
            dg1.DataMember = "cha"
            ' sss must return at least twelve columns; with fewer, the index throws and the outer
            ' Catch shows its message. Freezing column 4 also keeps the columns to its left fixed
            ' while scrolling.
            dg1.Columns(0).Width = 300
            dg1.Columns(1).Width = 50
            dg1.Columns(2).Width = 150
            dg1.Columns(3).Width = 70
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 70
            dg1.Columns(6).Width = 70
            dg1.Columns(7).Width = 80
            dg1.Columns(8).Width = 80
            dg1.Columns(9).Width = 80
            dg1.Columns(10).Width = 80
            dg1.Columns(11).Width = 100
            dg1.Columns(4).Frozen = True
            co2.Text = "No.of Record Found:" + CStr(ef2)
        Catch ex As Exception
            ' Any failure outside the per-item insert lands here, whatever its cause, and the
            ' message includes the full exception text.
            MsgBox("Opening Balance not set." + ex.ToString)
        Finally
            cn.Close()
            ' Exit Sub inside the Try still runs Finally, so the cursor is reset on early exits
            ' too.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub God_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles God.SelectedIndexChanged

    End Sub
End Class
