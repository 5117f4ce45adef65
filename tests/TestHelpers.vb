Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test a fresh Store.mdb made from Store.sql through Module1's shared connection, and
''' closes the modal message boxes the forms show, keeping their text.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    ' The answer a Yes/No question gets.
    Protected Answer As DialogResult = DialogResult.Yes
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "weltatro-" & Guid.NewGuid.ToString("N"))
    Private WithEvents Watch As New Timer With {.Interval = 30}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Module1.cn = NewConnection(Path.Combine(Folder, "Store.mdb"))
        Module1.uuid = "admin"
        Module1.uuname = "Administrator"
        Watch.Start()
    End Sub

    Protected Shared Function NewConnection(file As String) As Object
        Dim type = GetType(Module1).Assembly.GetType("System.Data.OleDb.OleDbConnection")
        Return Activator.CreateInstance(type, "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
    End Function

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", flags).GetValue(f)))
                Dim buttons = CType(f.GetType.GetField("msgbox_buttons", flags).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, Answer, DialogResult.OK)
            ElseIf f.Modal Then
                OnDialog(f)
            End If
        Next
    End Sub

    ' A modal form other than a message box; closed unless a test says otherwise.
    Protected Overridable Sub OnDialog(f As Form)
        f.Close()
    End Sub

    ''' <summary>Runs SQL on the test's database through Module1's connection.</summary>
    Protected Shared Sub Exec(sql As String)
        If Module1.cn.State = ConnectionState.Closed Then Module1.cn.Open()
        Module1.cmd = Activator.CreateInstance(GetType(Module1).Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, Module1.cn)
        Module1.cmd.ExecuteNonQuery()
        Module1.cn.Close()
    End Sub

    Protected Shared Function Query(sql As String) As DataTable
        Module1.adp = Activator.CreateInstance(GetType(Module1).Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"), sql, Module1.cn)
        Dim ds As New DataSet
        Module1.adp.Fill(ds, "t")
        Return ds.Tables("t")
    End Function

    ''' <summary>Raises a control's Click as a user's click does, whether or not it is shown.</summary>
    Protected Shared Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises an event through its On... method, as the control does.</summary>
    Protected Shared Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>A purchase line of stock, written as PurchaseRice writes it (purchase id = GRN).</summary>
    Protected Shared Sub Stock(grn As Integer, item As String, qty As Double, location As String, Optional rate As Double = 100)
        Exec("INSERT INTO PurchaseMaster VALUES(" & grn & ",'05-04-2025','ABC Traders','','','NA','R" & grn & "',0,0,'CH','05-04-2025','05-04-2025',0,0,'',0,'n','admin[Administrator]','05-04-2025','','')")
        Exec("insert into PurchaseItem values(" & grn & ",'" & item & "','Bag'," & grn & "," & qty & "," & rate & "," & qty * rate & ",9,0," & qty * rate * 0.09 & ",0," & qty * rate * 1.18 & ",'" & location & "',9," & qty * rate * 0.09 & ",'',0,0)")
    End Sub

    ''' <summary>Double-clicks a cell of a grid.</summary>
    Protected Shared Sub DoubleClick(grid As DataGridView, row As Integer, Optional column As Integer = 1)
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(column, row))
    End Sub

    ''' <summary>Ticks a stock line of a form's dg2 and gives the quantity in the cell the form reads.</summary>
    Protected Shared Sub Tick(grid As DataGridView, row As Integer, qty As Double, Optional qtyCell As Integer = 13)
        grid.Rows(row).Cells("checkBoxColumn").Value = True
        grid.Rows(row).Cells(qtyCell).Value = qty
    End Sub

    ''' <summary>The report the newest report viewer shows.</summary>
    Protected Shared Function ShownReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Return Application.OpenForms.OfType(Of RepotPRINT).Last.CRV1.ReportSource
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Watch.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        If Module1.cn.State = ConnectionState.Open Then Module1.cn.Close()
    End Sub
End Class
