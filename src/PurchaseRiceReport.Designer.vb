<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cBuy = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.comm = New System.Windows.Forms.ComboBox
        Me.allItem = New System.Windows.Forms.Button
        Me.summ = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "From"
        Me.Label1.Name = "Label1"
        '
        'dp1
        '
        Me.dp1.Location = New System.Drawing.Point(55, 12)
        Me.dp1.Size = New System.Drawing.Size(100, 20)
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dp1.Name = "dp1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(165, 15)
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.Text = "To"
        Me.Label2.Name = "Label2"
        '
        'dp2
        '
        Me.dp2.Location = New System.Drawing.Point(190, 12)
        Me.dp2.Size = New System.Drawing.Size(100, 20)
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dp2.Name = "dp2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 45)
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "Vendor"
        Me.Label3.Name = "Label3"
        '
        'cBuy
        '
        Me.cBuy.Location = New System.Drawing.Point(75, 42)
        Me.cBuy.Size = New System.Drawing.Size(215, 21)
        Me.cBuy.Name = "cBuy"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Text = "Item"
        Me.Label4.Name = "Label4"
        '
        'comm
        '
        Me.comm.Location = New System.Drawing.Point(75, 72)
        Me.comm.Size = New System.Drawing.Size(215, 21)
        Me.comm.Name = "comm"
        '
        'allItem
        '
        Me.allItem.Location = New System.Drawing.Point(75, 105)
        Me.allItem.Size = New System.Drawing.Size(105, 28)
        Me.allItem.Text = "Details"
        Me.allItem.Name = "allItem"
        '
        'summ
        '
        Me.summ.Location = New System.Drawing.Point(185, 105)
        Me.summ.Size = New System.Drawing.Size(105, 28)
        Me.summ.Text = "Item Summary"
        Me.summ.Name = "summ"
        '
        'PurchaseRiceReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 145)
        Me.Controls.Add(Me.summ)
        Me.Controls.Add(Me.allItem)
        Me.Controls.Add(Me.comm)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cBuy)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dp2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dp1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "PurchaseRiceReport"
        Me.Text = "Purchase Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cBuy As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents allItem As System.Windows.Forms.Button
    Friend WithEvents summ As System.Windows.Forms.Button
End Class
