Imports System.Data.OleDb
''' <summary>
''' Purchase orders with their lines in a grid: all, of a period, of one vendor, one item or one
''' delivery site.
''' </summary>
Public Class Material_POReport
    ''' <summary>
    ''' Each row is one PO line with its master's columns repeated. The query already has a WHERE,
    ''' so every later condition is appended as " and ...".
    ''' </summary>
    Private Const PoLines As String = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark from Material_PO_Master m, Material_PO_Item i where m.PO_NO=i.PO_NO"

    Private Sub Material_POReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillList(woVen, "select distinct Vendor from Material_PO_Master order by 1")
        fillList(poItem, "select distinct Commodity from Material_PO_Item order by 1")
        fillList(woSit, "select distinct DeliverSite from Material_PO_Master order by 1")
    End Sub

    ''' <summary>
    ''' Fills box with the first column of each returned row, in query order. The adp, ds1 and r
    ''' fields are reused, and zero rows leaves the box empty.
    ''' </summary>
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
    ''' The PO lines of dp1 to dp2 narrowed by the filter given, or all of them, in dg1.
    ''' </summary>
    Sub showMaster(ByVal filter As String, Optional ByVal value As String = Nothing)
        Try
            If filter Is Nothing Then
                st = PoLines & " order by m.PO_NO"
                adp = New OleDbDataAdapter(st, cn)
            Else
                ' Placeholders bind by position: dp1, then dp2, then the value a filter adds. A
                ' non-empty filter must therefore hold exactly one ?.
                st = PoLines & " and cdate(PO_DATE) between cdate(?) and cdate(?)" & filter & " order by m.PO_NO"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ' Without a value only the two dates are bound, which suits the empty filter from
                ' the period button.
                If value IsNot Nothing Then adp.SelectCommand.Parameters.AddWithValue("?", value)
            End If
            Dim ds As New DataSet()
            r = adp.Fill(ds, "chal")
            dg1.DataSource = ds
            dg1.DataMember = "chal"
            ' co shows the line count, not the number of distinct POs. For example, two POs of
            ' three lines each show 6.
            co.Text = r
            If r = 0 Then MsgBox("No Data Found.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub allM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles allM.Click
        ' Nothing takes the unparameterised branch, so all lines show with no date limit.
        showMaster(Nothing)
    End Sub

    Private Sub Period_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Period.Click
        ' An empty filter keeps the date range with no further condition.
        showMaster("")
    End Sub

    Private Sub repo_supl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles repo_supl.Click
        ' An empty vendor is stopped here, so the vendor filter never runs with an empty value.
        If woVen.Text = "" Then
            MsgBox("Vendor not Selected.")
            Exit Sub
        End If
        showMaster(" and Vendor=?", woVen.Text)
    End Sub

    Private Sub itemBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If poItem.Text = "" Then
            MsgBox("Item not Selected.")
            Exit Sub
        End If
        showMaster(" and Commodity=?", poItem.Text)
    End Sub

    Private Sub sitebase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sitebase.Click
        If woSit.Text = "" Then
            MsgBox("Site not Selected.")
            Exit Sub
        End If
        showMaster(" and DeliverSite=?", woSit.Text)
    End Sub
End Class
