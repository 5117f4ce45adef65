<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseReturnReport

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PurchaseReturnReport
        '
        Me.Name = "PurchaseReturnReport"
        Me.Text = "Purchase Return Report"
        Me.ResumeLayout(False)

    End Sub
End Class
