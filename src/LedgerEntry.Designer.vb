<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerEntry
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
        Me.leg = New System.Windows.Forms.TextBox
        Me.grp = New System.Windows.Forms.TextBox
        Me.rIn = New System.Windows.Forms.RadioButton
        Me.updat = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'leg
        '
        Me.leg.Location = New System.Drawing.Point(12, 12)
        Me.leg.Size = New System.Drawing.Size(200, 20)
        Me.leg.Name = "leg"
        '
        'grp
        '
        Me.grp.Location = New System.Drawing.Point(12, 40)
        Me.grp.Size = New System.Drawing.Size(200, 20)
        Me.grp.Name = "grp"
        '
        'rIn
        '
        Me.rIn.Location = New System.Drawing.Point(12, 68)
        Me.rIn.Size = New System.Drawing.Size(90, 20)
        Me.rIn.Text = "In"
        Me.rIn.Name = "rIn"
        '
        'updat
        '
        Me.updat.Location = New System.Drawing.Point(12, 96)
        Me.updat.Size = New System.Drawing.Size(90, 26)
        Me.updat.Text = "Update"
        Me.updat.Name = "updat"
        '
        'LedgerEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.updat)
        Me.Controls.Add(Me.rIn)
        Me.Controls.Add(Me.grp)
        Me.Controls.Add(Me.leg)
        Me.Name = "LedgerEntry"
        Me.Text = "Ledger Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents leg As System.Windows.Forms.TextBox
    Friend WithEvents grp As System.Windows.Forms.TextBox
    Friend WithEvents rIn As System.Windows.Forms.RadioButton
    Friend WithEvents updat As System.Windows.Forms.Button
End Class
