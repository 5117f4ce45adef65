''' <summary>
''' Expense entry form; only handlers with no control open it.
''' </summary>
Public Class CommonExp

    Public Sub CommonExp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
