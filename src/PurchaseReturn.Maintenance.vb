' Handles maintenance actions on the purchase-return form. A double-clicked grid row is copied
' into the edit fields, stored return purchase ids are listed into a dropdown, and missing IGST
' values in return items are set to zero. The methods share the form-level fields st, adp, ds1, r
' and cmd and the connection cn. Button9 opens cn itself and closes it in Finally, while Button8
' leaves opening to the adapter's Fill.
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub dg2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick

        Try
            ' Header clicks give a row index of -1, and the last grid row is refused too, so only
            ' other data rows are copied.
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Cells 1 to 17 map by position to the edit fields, so reordering grid columns changes
            ' which field gets which value; cell 0 is not copied.
            comm.Text = dg2.Rows(e.RowIndex).Cells(1).Value.ToString
            uni.Text = dg2.Rows(e.RowIndex).Cells(2).Value.ToString
            grnNo.Text = dg2.Rows(e.RowIndex).Cells(3).Value.ToString
            qt.Text = dg2.Rows(e.RowIndex).Cells(4).Value.ToString
            rat.Text = dg2.Rows(e.RowIndex).Cells(5).Value.ToString
            amt.Text = dg2.Rows(e.RowIndex).Cells(6).Value.ToString
            CGSTrat.Text = dg2.Rows(e.RowIndex).Cells(7).Value.ToString
            lessRat.Text = dg2.Rows(e.RowIndex).Cells(8).Value.ToString
            CGSTamt.Text = dg2.Rows(e.RowIndex).Cells(9).Value.ToString
            less.Text = dg2.Rows(e.RowIndex).Cells(10).Value.ToString
            net.Text = dg2.Rows(e.RowIndex).Cells(11).Value.ToString
            TyNa.Text = dg2.Rows(e.RowIndex).Cells(12).Value.ToString
            SGSTrat.Text = dg2.Rows(e.RowIndex).Cells(13).Value.ToString
            SGSTamt.Text = dg2.Rows(e.RowIndex).Cells(14).Value.ToString
            cmnts.Text = dg2.Rows(e.RowIndex).Cells(15).Value.ToString
            IGSTrat.Text = dg2.Rows(e.RowIndex).Cells(16).Value.ToString
            IGSTamt.Text = dg2.Rows(e.RowIndex).Cells(17).Value.ToString


            ' A failing cell read jumps to the Catch before this point, so the edit group is only
            ' shown after the copy succeeds.
            pur_gb1.Visible = True
            pur_gb1.Enabled = True

        Catch ex As Exception
            MsgBox("Check Selection." + ex.ToString)

        Finally


        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        st = "select  PurchaseId from PurchaseMasterRetu order by PurchaseId"

        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        ' Fill returns the number of rows added, which serves as both the message count and the
        ' loop bound; with zero rows the dropdown is left empty.
        r = adp.Fill(ds1, "cha")
        MsgBox("No.of Return Purchase=" & r)
        cNo.Items.Clear()

        For i As Integer = 0 To r - 1


            cNo.Items.Add(CStr(ds1.Tables("cha").Rows(i)(0).ToString))

        Next

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click


        Dim c As Integer
        Dim g As Long
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "select * from PurchaseItemRetu"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim i As Integer

            c = 0

            For i = 0 To r - 1

                ' Column 3 is read as GRNno; an empty or non-numeric value makes CLng throw,
                ' ending the loop, which the Catch below reports.
                g = CLng(ds1.Tables("cha").Rows(i)(3).ToString)

                ' Column 16 is taken as the IGST rate; only rows where it is blank are updated,
                ' and c counts each update run.
                If ds1.Tables("cha").Rows(i)(16).ToString = "" Then

                    st = "update  PurchaseItemRetu  set  IGSTRate=0,IGSTAmt=0 where GRNno=" & g

                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                    c = c + 1

                End If

            Next

            MsgBox(" Successfully Updated=" & c)


        Catch ex As Exception
            ' c reports how many updates ran before the failure; those updates stay in the table.
            MsgBox("Update stopped. Updated=" & c & " " + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
End Class
