' Imports opening balances from an Excel sheet into the purchase tables, keeps the IGST amount and
' total tax boxes in step with the rate and amount boxes, and zeroes missing IGST values in
' PurchaseItem. scan_Click reads Sheet1 into dsAdv and shows it in dg1. For each row it then
' writes a PurchaseMaster entry, replaces the matching CommoLocation row and adds a PurchaseItem
' entry. Every database handler shares the form-level connection cn and the fields st, cmd, adp,
' ds1 and r. Each handler opens cn only if it is closed and closes it in its Finally block.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Private Sub scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scan.Click

        Try
            ' Takes the drive of the startup folder, so "D:\App\bin" gives "D:" and the dialog
            ' opens at "D:\".
            Dim A As String = Application.StartupPath.Substring(0, 2)
            od1.InitialDirectory = A & "\"
            od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"

            If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                Dim startupFileInfo As New IO.FileInfo(od1.FileName)
                Dim fileName As String = od1.FileName
                Dim FullPath As String = startupFileInfo.FullName



                ' The connection always uses the Excel 12.0 provider, whichever filter was picked.
                ' With no HDR setting the provider treats the sheet's first row as column headers,
                ' not data.
                Dim cn1 As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _
                    FullPath & ";Extended Properties=Excel 12.0;")
                Dim adp1 As OleDbDataAdapter = New OleDbDataAdapter( _
                "Select * From [Sheet1$]", cn1)

                dsAdv = New DataSet
                ' The sheet goes into a table named "cha", the same name the loop reads from.
                adp1.Fill(dsAdv, "cha")
                dg1.DataSource = dsAdv
                dg1.DataMember = "cha"
                cn1.Close()

                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If

                Dim upd As Integer = 0
                Dim incr As Integer = 0
                Dim y As Integer
                Dim v, cmdty, packd, noPackds, totalpckds, qntyk, ProjectName As String
                Dim dd, time As String
                ' Each row has its own Try, so a failing row is skipped without a message and not
                ' counted. Statements already run for that row stay in place because no
                ' transaction wraps them.
                For y = 0 To dsAdv.Tables("cha").Rows.Count - 1 Step 1
                    Try
                        ' Columns are used by position: 1 commodity, 2 project, 3 total packages,
                        ' 4 packages, 5 quantity, 6 location.
                        cmdty = dsAdv.Tables("cha").Rows(y).Item(0).ToString.Trim
                        packd = dsAdv.Tables("cha").Rows(y).Item(1).ToString.Trim
                        ProjectName = dsAdv.Tables("cha").Rows(y).Item(2).ToString.Trim
                        totalpckds = dsAdv.Tables("cha").Rows(y).Item(3).ToString.Trim
                        noPackds = dsAdv.Tables("cha").Rows(y).Item(4).ToString.Trim
                        qntyk = dsAdv.Tables("cha").Rows(y).Item(5).ToString.Trim
                        v = dsAdv.Tables("cha").Rows(y).Item(6).ToString.Trim
                        nextID()
                        time = String.Concat(Now.Hour.ToString("00"), ":", Now.Minute.ToString("00"), ":", Now.Second.ToString("00"))
                        ' OleDb binds the ? placeholders by position, not by name, so the
                        ' AddWithValue calls below must follow this order: number, three dates,
                        ' user. cNo.Text is read just after nextID(), so that call must come
                        ' first.
                        st = "INSERT INTO PurchaseMaster VALUES(?,?,'Opening Balance','NA','NA','NA','NA',0,0,'NA',?,?,0,0,'',0,'n',?,'" + Now.Date + "','','')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@cNo", cNo.Text)
                        cmd.Parameters.AddWithValue("@cdat1", cdat.Text)
                        cmd.Parameters.AddWithValue("@cdat2", cdat.Text)
                        cmd.Parameters.AddWithValue("@cdat3", cdat.Text)
                        cmd.Parameters.AddWithValue("@user", uuid + "[" + uuname + "]")
                        cmd.ExecuteNonQuery()
                        st = "select * from CommoLocation where  Commodity=? and Location=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@Commodity", packd)
                        adp.SelectCommand.Parameters.AddWithValue("@Location", v)
                        ds1 = New DataSet
                        r = adp.Fill(ds1, "cha")
                        ' A missing Commodity/Location pair is inserted and counted in upd. An
                        ' existing pair is deleted and inserted again, so the sheet's values
                        ' replace the stored ones.
                        If r = 0 Then
                            ' Here the location comes before the commodity, the reverse of the
                            ' select above, and the parameters follow that order.
                            st = "INSERT INTO CommoLocation VALUES(?,?,0,?,?,?,0)"
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@Location", v)
                            cmd.Parameters.AddWithValue("@Commodity", packd)
                            cmd.Parameters.AddWithValue("@cdat", cdat.Text)
                            cmd.Parameters.AddWithValue("@ProjectName", ProjectName)
                            cmd.Parameters.AddWithValue("@noPackds", noPackds)
                            cmd.ExecuteNonQuery()
                            upd = upd + 1
                        Else
                            st = "delete from CommoLocation where  Commodity=? and Location=?"
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@Commodity", packd)
                            cmd.Parameters.AddWithValue("@Location", v)
                            cmd.ExecuteNonQuery()

                            st = "INSERT INTO CommoLocation VALUES(?,?,0,?,?,?,0)"
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@Location", v)
                            cmd.Parameters.AddWithValue("@Commodity", packd)
                            cmd.Parameters.AddWithValue("@cdat", cdat.Text)
                            cmd.Parameters.AddWithValue("@ProjectName", ProjectName)
                            cmd.Parameters.AddWithValue("@noPackds", noPackds)
                            cmd.ExecuteNonQuery()
                        End If

                        ' grnNo.Text is read just after nextGRNno(), so the call has to come
                        ' first.
                        nextGRNno()
                        st = "insert into PurchaseItem values(?,?,?,?,?,?,?,0,0,0,0,0,?,0,0,'',0,0)"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@cNo", cNo.Text)
                        cmd.Parameters.AddWithValue("@Commodity", packd)
                        cmd.Parameters.AddWithValue("@ProjectName", ProjectName)
                        cmd.Parameters.AddWithValue("@grnNo", grnNo.Text)
                        cmd.Parameters.AddWithValue("@totalpckds", totalpckds)
                        cmd.Parameters.AddWithValue("@noPackds", noPackds)
                        cmd.Parameters.AddWithValue("@qntyk", qntyk)
                        cmd.Parameters.AddWithValue("@Location", v)
                        cmd.ExecuteNonQuery()

                        ' Reached only if every statement for the row succeeded, so incr counts
                        ' whole rows. New pairs are counted in both incr and upd.
                        incr = incr + 1

                    Catch ex As Exception

                    End Try
                Next
                MsgBox("No.of Items updated::" & incr & Environment.NewLine & "No.of New Items::" & upd)
            End If
        Catch ex As Exception
            ' Errors outside the row loop, such as a failed sheet read, end the import and show
            ' the full exception.
            MsgBox("Complete Data Not Available." & ex.ToString)
        Finally
            ' Runs on cancel as well, closing cn even though it was never opened then.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.TextChanged
    End Sub

    Private Sub IGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTamt.Click, IGSTrat.Leave
        Try
            Dim gstleft As New Double
            ' VB converts the two text values to numbers, so amount 1000 at rate 18 gives 180 and
            ' shows "180.00". Non-numeric text throws, and the box keeps its old value. Clicking
            ' IGSTamt also runs this.
            gstleft = amt.Text * IGSTrat.Text / 100
            IGSTamt.Text = Format(gstleft, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub IGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTrat.TextChanged
    End Sub

    Private Sub IGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTamt.TextChanged
        Try
            ' Adding 0 makes VB treat each step as numeric addition, not string joining, so
            ' "90.00", "90.00", "0.00" give 180. An empty box cannot convert, so the total is left
            ' unchanged. This runs only when the IGST amount changes.
            ttax.Text = CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Zeroes IGSTRate and IGSTAmt on every PurchaseItem row whose column 16 is empty.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim cnt As Integer = 0
        Try
            Dim jn As Long
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "select * from PurchaseItem"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            For i As Integer = 0 To r - 1 Step 1
                ' Column 3 holds the GRN number. A value that cannot convert to Long throws, and
                ' the Catch ends the whole pass and shows the error with the count so far.
                jn = ds1.Tables("cha").Rows(i).Item(3).ToString
                ' A DBNull value also gives "" through ToString, so both null and empty values are
                ' caught.
                If ds1.Tables("cha").Rows(i).Item(16).ToString = "" Then
                    st = "update  PurchaseItem  set  IGSTRate=0,IGSTAmt=0 where GRNno=?"
                    cmd = New OleDbCommand(st, cn)
                    ' The update matches on GRNno, so all rows sharing that number change at once.
                    ' cnt counts the rows found, not the rows changed.
                    cmd.Parameters.AddWithValue("@GRNno", jn)
                    cmd.ExecuteNonQuery()
                    cnt = cnt + 1
                End If
            Next
            MsgBox(" Successfully Updated=" & cnt)
        Catch ex As Exception
            ' The count shows how many updates ran before the error. They stay applied.
            MsgBox(ex.Message & Environment.NewLine & " Successfully Updated=" & cnt)

        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

End Class
