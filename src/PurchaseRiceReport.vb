Imports System.Data.OleDb
''' <summary>
''' Purchases of a period, optionally of one vendor or one item, through the report viewer: their
''' lines with the header (PurALL) or per item the quantity and amounts summed (PurSumm).
''' PurchaseReturnReport runs the same over the return tables.
''' </summary>
Public Class PurchaseRiceReport
    ''' <summary>"" for purchases, "Retu" for purchase returns: the table and report suffix.</summary>
    Protected retu As String = ""

    Private Sub PurchaseRiceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillList(cBuy, "select distinct Buyer from PurchaseMaster" & retu & " order by 1")
        fillList(comm, "select distinct Commodity from PurchaseItem" & retu & " order by 1")
    End Sub

    Sub fillList(ByVal box As ComboBox, ByVal sql As String)
        adp = New OleDbDataAdapter(sql, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        box.Items.Clear()
        For i = 0 To r - 1
            box.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Fills PurchasePrint with the lines and headers of the period and filters, then opens the
    ''' report viewer on stPrint.
    ''' </summary>
    Sub showReport(ByVal reportType As String, ByVal query As String)
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt from PurchaseMaster" & retu & " m, PurchaseItem" & retu & " i where m.PurchaseId=i.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            If cBuy.Text <> "" Then
                st = st & " and Buyer=?"
                cmd.Parameters.AddWithValue("?", cBuy.Text)
            End If
            If comm.Text <> "" Then
                st = st & " and Commodity=?"
                cmd.Parameters.AddWithValue("?", comm.Text)
            End If
            cmd.CommandText = st
            r = cmd.ExecuteNonQuery()
            If r = 0 Then
                MsgBox("No Data Found.")
                Exit Sub
            End If
            Type = reportType & retu
            stPrint = query
            Dim obj As New RepotPRINT
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub allItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allItem.Click
        showReport("PurALL", "select * from PurchasePrint order by cdate(Purchase_Date),PurchaseId,GRNno")
    End Sub

    Private Sub summ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summ.Click
        showReport("PurSumm", "select Commodity,Unit,sum(Qty) as Qty,sum(Amount) as Amount,sum(GSTAmt) as GSTAmt,sum(SGSTAmt) as SGSTAmt,sum(iGSTAmt) as iGSTAmt,sum(LessAmt) as LessAmt,sum(NetAmt) as NetAmt from PurchasePrint group by Commodity,Unit order by Commodity")
    End Sub
End Class
