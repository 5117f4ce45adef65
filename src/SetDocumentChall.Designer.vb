<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetDocumentChall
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pic1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.pic2 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pic3 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.od1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.pic4 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.pic5 = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.pic6 = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.dele1 = New System.Windows.Forms.Button
        Me.dele2 = New System.Windows.Forms.Button
        Me.dele3 = New System.Windows.Forms.Button
        Me.dele4 = New System.Windows.Forms.Button
        Me.dele5 = New System.Windows.Forms.Button
        Me.dele6 = New System.Windows.Forms.Button
        Me.disp1 = New System.Windows.Forms.Button
        Me.disp2 = New System.Windows.Forms.Button
        Me.disp3 = New System.Windows.Forms.Button
        Me.disp5 = New System.Windows.Forms.Button
        Me.disp6 = New System.Windows.Forms.Button
        Me.disp4 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.pic1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document 1"
        '
        'pic1
        '
        Me.pic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic1.Location = New System.Drawing.Point(3, 16)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(406, 333)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic1.TabIndex = 1
        Me.pic1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.pic2)
        Me.GroupBox2.Location = New System.Drawing.Point(431, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Document 2"
        '
        'pic2
        '
        Me.pic2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic2.Location = New System.Drawing.Point(3, 16)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(406, 333)
        Me.pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic2.TabIndex = 1
        Me.pic2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Cyan
        Me.GroupBox3.Controls.Add(Me.pic3)
        Me.GroupBox3.Location = New System.Drawing.Point(856, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Document 3"
        '
        'pic3
        '
        Me.pic3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic3.Location = New System.Drawing.Point(3, 16)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(406, 333)
        Me.pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic3.TabIndex = 2
        Me.pic3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(62, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Set JPG Document 1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(488, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Set JPG Document 2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(907, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(115, 23)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Set JPG Document 3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'od1
        '
        Me.od1.FileName = "OpenFileDialog1"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.pic4)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 417)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Document 4"
        '
        'pic4
        '
        Me.pic4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic4.Location = New System.Drawing.Point(3, 16)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(406, 333)
        Me.pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic4.TabIndex = 1
        Me.pic4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.pic5)
        Me.GroupBox5.Location = New System.Drawing.Point(434, 417)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Document 5"
        '
        'pic5
        '
        Me.pic5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic5.Location = New System.Drawing.Point(3, 16)
        Me.pic5.Name = "pic5"
        Me.pic5.Size = New System.Drawing.Size(406, 333)
        Me.pic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic5.TabIndex = 1
        Me.pic5.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Cyan
        Me.GroupBox6.Controls.Add(Me.pic6)
        Me.GroupBox6.Location = New System.Drawing.Point(856, 417)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(412, 352)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Document 6"
        '
        'pic6
        '
        Me.pic6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic6.Location = New System.Drawing.Point(3, 16)
        Me.pic6.Name = "pic6"
        Me.pic6.Size = New System.Drawing.Size(406, 333)
        Me.pic6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic6.TabIndex = 2
        Me.pic6.TabStop = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(71, 388)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(116, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "Set JPG Document 4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(488, 388)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 23)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Set JPG Document 5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(907, 385)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(115, 23)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Set JPG Document 6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'dele1
        '
        Me.dele1.Location = New System.Drawing.Point(189, 1)
        Me.dele1.Name = "dele1"
        Me.dele1.Size = New System.Drawing.Size(69, 23)
        Me.dele1.TabIndex = 8
        Me.dele1.Text = "Remove 1"
        Me.dele1.UseVisualStyleBackColor = True
        '
        'dele2
        '
        Me.dele2.Location = New System.Drawing.Point(623, 1)
        Me.dele2.Name = "dele2"
        Me.dele2.Size = New System.Drawing.Size(79, 23)
        Me.dele2.TabIndex = 9
        Me.dele2.Text = "Remove 2"
        Me.dele2.UseVisualStyleBackColor = True
        '
        'dele3
        '
        Me.dele3.Location = New System.Drawing.Point(1041, 1)
        Me.dele3.Name = "dele3"
        Me.dele3.Size = New System.Drawing.Size(82, 23)
        Me.dele3.TabIndex = 10
        Me.dele3.Text = "Remove 3"
        Me.dele3.UseVisualStyleBackColor = True
        '
        'dele4
        '
        Me.dele4.Location = New System.Drawing.Point(202, 388)
        Me.dele4.Name = "dele4"
        Me.dele4.Size = New System.Drawing.Size(69, 23)
        Me.dele4.TabIndex = 11
        Me.dele4.Text = "Remove 4"
        Me.dele4.UseVisualStyleBackColor = True
        '
        'dele5
        '
        Me.dele5.Location = New System.Drawing.Point(617, 388)
        Me.dele5.Name = "dele5"
        Me.dele5.Size = New System.Drawing.Size(85, 23)
        Me.dele5.TabIndex = 12
        Me.dele5.Text = "Remove 5"
        Me.dele5.UseVisualStyleBackColor = True
        '
        'dele6
        '
        Me.dele6.Location = New System.Drawing.Point(1041, 385)
        Me.dele6.Name = "dele6"
        Me.dele6.Size = New System.Drawing.Size(82, 23)
        Me.dele6.TabIndex = 13
        Me.dele6.Text = "Remove 6"
        Me.dele6.UseVisualStyleBackColor = True
        '
        'disp1
        '
        Me.disp1.Location = New System.Drawing.Point(277, 1)
        Me.disp1.Name = "disp1"
        Me.disp1.Size = New System.Drawing.Size(75, 23)
        Me.disp1.TabIndex = 14
        Me.disp1.Text = "View 1"
        Me.disp1.UseVisualStyleBackColor = True
        '
        'disp2
        '
        Me.disp2.Location = New System.Drawing.Point(719, 1)
        Me.disp2.Name = "disp2"
        Me.disp2.Size = New System.Drawing.Size(75, 23)
        Me.disp2.TabIndex = 15
        Me.disp2.Text = "View 2"
        Me.disp2.UseVisualStyleBackColor = True
        '
        'disp3
        '
        Me.disp3.Location = New System.Drawing.Point(1138, 1)
        Me.disp3.Name = "disp3"
        Me.disp3.Size = New System.Drawing.Size(75, 23)
        Me.disp3.TabIndex = 16
        Me.disp3.Text = "View 3"
        Me.disp3.UseVisualStyleBackColor = True
        '
        'disp5
        '
        Me.disp5.Location = New System.Drawing.Point(719, 388)
        Me.disp5.Name = "disp5"
        Me.disp5.Size = New System.Drawing.Size(75, 23)
        Me.disp5.TabIndex = 17
        Me.disp5.Text = "View 5"
        Me.disp5.UseVisualStyleBackColor = True
        '
        'disp6
        '
        Me.disp6.Location = New System.Drawing.Point(1138, 385)
        Me.disp6.Name = "disp6"
        Me.disp6.Size = New System.Drawing.Size(75, 23)
        Me.disp6.TabIndex = 18
        Me.disp6.Text = "View 6"
        Me.disp6.UseVisualStyleBackColor = True
        '
        'disp4
        '
        Me.disp4.Location = New System.Drawing.Point(277, 388)
        Me.disp4.Name = "disp4"
        Me.disp4.Size = New System.Drawing.Size(75, 23)
        Me.disp4.TabIndex = 19
        Me.disp4.Text = "View 4"
        Me.disp4.UseVisualStyleBackColor = True
        '
        'SetDocumentChall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 778)
        Me.Controls.Add(Me.disp4)
        Me.Controls.Add(Me.disp6)
        Me.Controls.Add(Me.disp5)
        Me.Controls.Add(Me.disp3)
        Me.Controls.Add(Me.disp2)
        Me.Controls.Add(Me.disp1)
        Me.Controls.Add(Me.dele6)
        Me.Controls.Add(Me.dele5)
        Me.Controls.Add(Me.dele4)
        Me.Controls.Add(Me.dele3)
        Me.Controls.Add(Me.dele2)
        Me.Controls.Add(Me.dele1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "SetDocumentChall"
        Me.Text = "Document for PURCHASE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents od1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents dele1 As System.Windows.Forms.Button
    Friend WithEvents dele2 As System.Windows.Forms.Button
    Friend WithEvents dele3 As System.Windows.Forms.Button
    Friend WithEvents dele4 As System.Windows.Forms.Button
    Friend WithEvents dele5 As System.Windows.Forms.Button
    Friend WithEvents dele6 As System.Windows.Forms.Button
    Friend WithEvents disp1 As System.Windows.Forms.Button
    Friend WithEvents disp2 As System.Windows.Forms.Button
    Friend WithEvents disp3 As System.Windows.Forms.Button
    Friend WithEvents disp5 As System.Windows.Forms.Button
    Friend WithEvents disp6 As System.Windows.Forms.Button
    Friend WithEvents disp4 As System.Windows.Forms.Button
End Class
