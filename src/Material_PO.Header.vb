' Manages the material purchase-order header: a save handler inserts a header row into
' Material_PO_Master, and an update handler replaces that row in one transaction unless a
' PurchaseMaster row already exists for the PO. The shared connection cn and the shared command,
' adapter, query and count fields are reused by every handler. On load the PO-number list is
' filled and the word tables are set, and a blank PO number gets the next free number.
Imports System.Data.OleDb
Partial Public Class Material_PO
    Inherits System.Windows.Forms.Form

    Public WithEvents po_no As System.Windows.Forms.ComboBox

    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click
        Try
            cn.Open()
            ' Exit Sub inside Try still runs Finally, so the connection opened above is closed.
            If po_no.Text = "" Or woVen.Text = "" Or RefNo.Text = "" Then
                MsgBox("Empty PO-No/Vender/Ref.No.")
                Exit Sub
            End If
            Dim stry As String
            ' The 17 placeholders and four literal columns fill 21 columns by position, so the
            ' array below must follow the table's column order exactly.
            stry = "insert into Material_PO_Master values(?,?,?,?,?,?,?,?,?,?,?,?,?,'',?,'',?,'','n',?,?)"
            cmd = New OleDbCommand(stry, cn)
            ' The second-to-last value joins the user fields, e.g. uuid 7 and uuname "admin" give
            ' "7[admin]".
            For Each v As String In New String() {po_no.Text, po_Date.Text, woVen.Text, woAdd.Text, woDti.Text, woSref.Text, woPterm.Text, woDelCha.Text, woInsp.Text, woSit.Text, woGst.Text, woSecDep.Text, woGterm.Text, woBond.Text, RefNo.Text, uuid & "[" & uuname & "]", CStr(Now.Date)}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Save.")
            tp2.Enabled = True
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim tx As OleDbTransaction = Nothing
        Try
            Dim ds As DataSet

            ' State 0 is ConnectionState.Closed, so an already open connection is reused.
            If cn.State = 0 Then cn.Open()
            If po_no.Text = "" Or woVen.Text = "" Or RefNo.Text = "" Then
                MsgBox("Empty PO-No/Vender/Ref.No.")
                Exit Sub
            End If
            st = "select  * from PurchaseMaster WHERE PO_NO=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            ' Any matching PurchaseMaster row blocks the update, since a GRN already depends on
            ' this PO.
            If r <> 0 Then
                MsgBox("GRN already created for the PO-NO. Can Not Be Updated.")
                Exit Sub
            End If

            st = "DELETE FROM Material_PO_Master WHERE po_NO=?"
            ' The delete and the re-insert share one transaction, so if the insert fails the
            ' rollback restores the deleted header.
            tx = cn.BeginTransaction()
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", po_no.Text)
            cmd.ExecuteNonQuery()

            qu = "insert into Material_PO_Master values(?,?,?,?,?,?,?,?,?,?,?,?,?,'',?,'',?,'','n',?,?)"
            cmd = New OleDbCommand(qu, cn)
            cmd.Transaction = tx
            For Each v As String In New String() {po_no.Text, po_Date.Text, woVen.Text, woAdd.Text, woDti.Text, woSref.Text, woPterm.Text, woDelCha.Text, woInsp.Text, woSit.Text, woGst.Text, woSecDep.Text, woGterm.Text, woBond.Text, RefNo.Text, uuid & "[" & uuname & "]", CStr(Now.Date)}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
            tx.Commit()
            ' Clearing tx after Commit stops the Catch block from rolling back a committed
            ' transaction when a later step fails.
            tx = Nothing

            Dim poNum As Long
            ' The item query is built by concatenation, so only a number that parses as Long is
            ' used, written in invariant culture; for a non-numeric PO the item reload is skipped.
            If Long.TryParse(po_no.Text, poNum) Then
                qu = "select * from Material_PO_Item where po_NO=" & poNum.ToString(System.Globalization.CultureInfo.InvariantCulture)
                showItem(qu)
            End If
            MsgBox(" Successfully Update.")


        Catch ex As Exception
            If tx IsNot Nothing Then tx.Rollback()
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Me.Close()
    End Sub

    Private Sub Material_PO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A PO number set before Show (viewPO in the purchase forms) is kept and shown.
        Dim preset As String = po_no.Text

        ' Slot 0 of each word table stays unset, and teen(1) is "Eleven", so a teen value n sits
        ' at index n minus 10.
        u(1) = " One"
        u(2) = " Two"
        u(3) = " Three"
        u(4) = " Four"
        u(5) = " Five"
        u(6) = " Six"
        u(7) = " Seven"
        u(8) = " Eight"
        u(9) = " Nine"

        t(1) = " Ten"
        t(2) = " Twenty"
        t(3) = " Thirty"
        t(4) = " Fourty"
        t(5) = " Fifty"
        t(6) = " Sixty"
        t(7) = " Seventy"
        t(8) = " Eighty"
        t(9) = " Ninety"

        teen(1) = " Eleven"
        teen(2) = " Twelve"
        teen(3) = " Thirteen"
        teen(4) = " Fourteen"
        teen(5) = " Fifteen"
        teen(6) = " Sixteen"
        teen(7) = " Seventeen"
        teen(8) = " Eighteen"
        teen(9) = " Nineteen"

        Try
            st = "select  PO_NO from Material_PO_Master order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "bill")
            po_no.Items.Clear()
            For i = 0 To r - 1
                po_no.Items.Add(ds1.Tables("bill").Rows(i).Item(0).ToString)
            Next
            ' With no preset PO, the next free number is proposed.
            If preset = "" Then
                NextID()
            Else
                po_no.Text = preset
                ' A preset matching no listed item leaves SelectedIndex at -1 and raises no
                ' selection event, so the handler is called directly.
                If po_no.SelectedIndex < 0 Then po_no_SelectedIndexChanged_1(sender, e)
            End If
        Catch ex As Exception
            MsgBox(" Data Not Properly Entered. " + ex.ToString)

        Finally

        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        NextID()
    End Sub
    Sub NextID()
        st = "select max(PO_NO) from Material_PO_Master"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' On an empty table, MAX returns DBNull, whose ToString is "", so numbering starts at 1.
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            po_no.Text = 1
        Else
            ' Otherwise the highest number plus one is used, e.g. a maximum of 41 gives 42.
            Dim cha1 As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
            po_no.Text = cha1
        End If
    End Sub


End Class
