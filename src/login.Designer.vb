<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
        Me.uid = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pwd = New System.Windows.Forms.TextBox
        Me.ok = New System.Windows.Forms.Button
        Me.cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "User Id"
        Me.Label1.Name = "Label1"
        '
        'uid
        '
        Me.uid.Location = New System.Drawing.Point(110, 20)
        Me.uid.Size = New System.Drawing.Size(170, 20)
        Me.uid.Name = "uid"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "Password"
        Me.Label2.Name = "Label2"
        '
        'pwd
        '
        Me.pwd.Location = New System.Drawing.Point(110, 50)
        Me.pwd.Size = New System.Drawing.Size(170, 20)
        Me.pwd.UseSystemPasswordChar = True
        Me.pwd.Name = "pwd"
        '
        'ok
        '
        Me.ok.Location = New System.Drawing.Point(110, 85)
        Me.ok.Size = New System.Drawing.Size(80, 26)
        Me.ok.Text = "Login"
        Me.ok.Name = "ok"
        '
        'cancel
        '
        Me.cancel.Location = New System.Drawing.Point(200, 85)
        Me.cancel.Size = New System.Drawing.Size(80, 26)
        Me.cancel.Text = "Cancel"
        Me.cancel.Name = "cancel"
        '
        'login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 130)
        Me.Controls.Add(Me.cancel)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.pwd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uid)
        Me.Controls.Add(Me.Label1)
        Me.Name = "login"
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uid As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pwd As System.Windows.Forms.TextBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents cancel As System.Windows.Forms.Button
End Class
