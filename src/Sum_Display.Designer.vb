<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sum_Display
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
        Me.t1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        't1
        '
        Me.t1.Multiline = True
        Me.t1.ReadOnly = True
        Me.t1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t1.Name = "t1"
        '
        'Sum_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 360)
        Me.Controls.Add(Me.t1)
        Me.Name = "Sum_Display"
        Me.Text = "Selected Cells Values."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t1 As System.Windows.Forms.TextBox
End Class
