' Browses the logScript table over OLE DB through shared form-level variables st, adp, r, ds1 and
' the connection cn, which each handler overwrites per query. On load, every logID fills the cNo
' list in ascending order; choosing one loads that row into seven text boxes. upMemo and downMemo
' only step cNo.Text through the list. The date-range buttons build queries between dp1 and dp2
' and pass them to showItem, which fills dg2 and co2, or showDetail, which fills dg1 and co1.
Imports System.Data.OleDb
Public Class LogScript

    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged

        Try

            st = "select  * from logScript where logID=?"
            adp = New OleDbDataAdapter(st, cn)
            ' CDbl throws on non-numeric text such as "abc", which the Catch reports as a
            ' selection error; "12" becomes 12.0.
            adp.SelectCommand.Parameters.AddWithValue("@logID", CDbl(Me.cNo.Text))
            Dim ds As DataSet = New DataSet
            r = adp.Fill(ds, "cha")
            ' r is the number of rows filled, so 0 means no logScript row has this logID.
            If r = 0 Then
                MsgBox(" Invalid NO.")
                Exit Sub

            Else

                ' Fields are read by position: column 0 is logID and columns 1 to 7 feed the seven
                ' boxes in table order, so reordering table columns changes what each box shows.
                cuna.Text = ds.Tables("cha").Rows(0).Item(1).ToString
                cdat.Text = ds.Tables("cha").Rows(0).Item(2).ToString
                ctim.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                cloc.Text = ds.Tables("cha").Rows(0).Item(4).ToString
                cbut.Text = ds.Tables("cha").Rows(0).Item(5).ToString
                ceid.Text = ds.Tables("cha").Rows(0).Item(6).ToString
                ceidno.Text = ds.Tables("cha").Rows(0).Item(7).ToString

            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub LogScript_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            st = "select * from logScript order by logID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()

            Dim I As Integer

            ' r rows were filled, so indexes 0 to r-1 cover every logID, already sorted by the
            ' query.
            For I = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(I).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(" Load Error" & ex.ToString)
        End Try

    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click

        Dim k As Integer

        If Me.cNo.Text = "" Or Me.cNo.Items.Count = 0 Then
        Else
            ' IndexOf gives -1 for text not in the list, so k < 1 stops both that case and the
            ' first item; from index 3 the text moves to index 2.
            k = Me.cNo.Items.IndexOf(Me.cNo.Text)
            If k < 1 Then
                Exit Sub
            End If
            k = k - 1
            Me.cNo.Text = Me.cNo.Items.Item(k)
        End If
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click

        Dim k As Integer = 0
        If Me.cNo.Items.Count = 0 Then
        Else
            Select Case Me.cNo.Text
                Case ""
                    ' An empty box starts at the first item.
                    k = 0
                Case Else
                    ' Text not in the list gives -1, which becomes 0 after the increment, so it
                    ' also lands on the first item.
                    k = Me.cNo.Items.IndexOf(Me.cNo.Text)
                    If k = Me.cNo.Items.Count - 1 Then
                        Exit Sub
                    End If
                    k = k + 1

            End Select
            Me.cNo.Text = cNo.Items.Item(k)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Binding both grids to a new empty DataSet clears them; the cNo items and the co1 and co2
        ' counts are left unchanged.
        ds1 = New DataSet
        dg1.DataSource = ds1
        dg2.DataSource = ds1
        cNo.Text = ""
        cuna.Text = ""
        cdat.Text = ""
        ctim.Text = ""
        cloc.Text = ""
        cbut.Text = ""
        ceid.Text = ""
        ceidno.Text = ""

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub csave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csave.Click

        ' CDate converts both the stored AccessDate and the picker text, so rows compare as dates,
        ' and Between includes both end days.
        st = "select  * from logScript where cdate(AccessDate) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') order by cdate(AccessDate),logID"
        showItem(st)

    End Sub

    Sub showItem(ByVal ddd As String)

        Try
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            ' Columns(0) needs at least one returned column; if it fails, co2 is cleared and the
            ' error shown.
            dg2.DataSource = ds
            r = adp.Fill(ds, "cha")
            co2.Text = r
            dg2.DataSource = ds
            dg2.DataMember = "cha"
            dg2.Columns(0).Width = 50

        Catch ex As Exception
            co2.Text = ""
            MsgBox(" Query Error" & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same as showItem but for dg1 and co1, and failures are ignored silently, leaving the
    ''' previous count.
    ''' </summary>
    Sub showDetail(ByVal ddd As String)

        Try
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co1.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 50

        Catch ex As Exception

        End Try
    End Sub

    Private Sub saveIssue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveIssue.Click
        ' Master rows are joined to logScript on logID and go to dg2; the matching item rows use
        ' the same range and go to dg1.
        st = "select  mm.* from logPaddyMaster mm,logScript ii where mm.logID=ii.logID and cdate(ii.AccessDate) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') order by cdate(ii.AccessDate),ii.logID"
        showItem(st)

        st = "select  mm.* from logPaddyItem mm,logScript ii where mm.logID=ii.logID and cdate(ii.AccessDate) between cdate('" & Me.dp1.Text & "') and cdate('" & Me.dp2.Text & "') order by cdate(ii.AccessDate),ii.logID"
        showDetail(st)
    End Sub

End Class
