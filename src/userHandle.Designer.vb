<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userHandle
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
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.uid = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.uname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pwd = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.utyp = New System.Windows.Forms.ComboBox
        Me.addUser = New System.Windows.Forms.Button
        Me.changePwd = New System.Windows.Forms.Button
        Me.deleUser = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'dg1
        '
        Me.dg1.Location = New System.Drawing.Point(12, 12)
        Me.dg1.Size = New System.Drawing.Size(400, 180)
        Me.dg1.ReadOnly = True
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.Name = "dg1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 203)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "User Id"
        Me.Label1.Name = "Label1"
        '
        'uid
        '
        Me.uid.Location = New System.Drawing.Point(100, 200)
        Me.uid.Size = New System.Drawing.Size(150, 20)
        Me.uid.Name = "uid"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 229)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "User Name"
        Me.Label2.Name = "Label2"
        '
        'uname
        '
        Me.uname.Location = New System.Drawing.Point(100, 226)
        Me.uname.Size = New System.Drawing.Size(150, 20)
        Me.uname.Name = "uname"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 255)
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "Password"
        Me.Label3.Name = "Label3"
        '
        'pwd
        '
        Me.pwd.Location = New System.Drawing.Point(100, 252)
        Me.pwd.Size = New System.Drawing.Size(150, 20)
        Me.pwd.UseSystemPasswordChar = True
        Me.pwd.Name = "pwd"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 281)
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "User Type"
        Me.Label4.Name = "Label4"
        '
        'utyp
        '
        Me.utyp.Location = New System.Drawing.Point(100, 278)
        Me.utyp.Size = New System.Drawing.Size(150, 21)
        Me.utyp.Items.AddRange(New Object() {"Admin", "User"})
        Me.utyp.Name = "utyp"
        '
        'addUser
        '
        Me.addUser.Location = New System.Drawing.Point(270, 200)
        Me.addUser.Size = New System.Drawing.Size(140, 26)
        Me.addUser.Text = "Add User"
        Me.addUser.Name = "addUser"
        '
        'changePwd
        '
        Me.changePwd.Location = New System.Drawing.Point(270, 232)
        Me.changePwd.Size = New System.Drawing.Size(140, 26)
        Me.changePwd.Text = "Change Password"
        Me.changePwd.Name = "changePwd"
        '
        'deleUser
        '
        Me.deleUser.Location = New System.Drawing.Point(270, 264)
        Me.deleUser.Size = New System.Drawing.Size(140, 26)
        Me.deleUser.Text = "Delete User"
        Me.deleUser.Name = "deleUser"
        '
        'userHandle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 310)
        Me.Controls.Add(Me.deleUser)
        Me.Controls.Add(Me.changePwd)
        Me.Controls.Add(Me.addUser)
        Me.Controls.Add(Me.utyp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pwd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uid)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dg1)
        Me.Name = "userHandle"
        Me.Text = "User Handle"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uid As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pwd As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents utyp As System.Windows.Forms.ComboBox
    Friend WithEvents addUser As System.Windows.Forms.Button
    Friend WithEvents changePwd As System.Windows.Forms.Button
    Friend WithEvents deleUser As System.Windows.Forms.Button
End Class
