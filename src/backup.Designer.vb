<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class backup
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
        Me.fnam = New System.Windows.Forms.TextBox
        Me.browse = New System.Windows.Forms.Button
        Me.bkup = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Backup File"
        Me.Label1.Name = "Label1"
        '
        'fnam
        '
        Me.fnam.Location = New System.Drawing.Point(95, 12)
        Me.fnam.Size = New System.Drawing.Size(260, 20)
        Me.fnam.Name = "fnam"
        '
        'browse
        '
        Me.browse.Location = New System.Drawing.Point(360, 10)
        Me.browse.Size = New System.Drawing.Size(70, 24)
        Me.browse.Text = "Browse"
        Me.browse.Name = "browse"
        '
        'bkup
        '
        Me.bkup.Location = New System.Drawing.Point(95, 45)
        Me.bkup.Size = New System.Drawing.Size(120, 28)
        Me.bkup.Text = "Backup"
        Me.bkup.Name = "bkup"
        '
        'backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 90)
        Me.Controls.Add(Me.bkup)
        Me.Controls.Add(Me.browse)
        Me.Controls.Add(Me.fnam)
        Me.Controls.Add(Me.Label1)
        Me.Name = "backup"
        Me.Text = "Data Backup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fnam As System.Windows.Forms.TextBox
    Friend WithEvents browse As System.Windows.Forms.Button
    Friend WithEvents bkup As System.Windows.Forms.Button
End Class
