<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogScript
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.csave = New System.Windows.Forms.Button()
        Me.saveIssue = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.co1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.ti = New System.Windows.Forms.Label()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.co2 = New System.Windows.Forms.Label()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ceidno = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ceid = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbut = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cloc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cuna = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ctim = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(18, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Review Log Information"
        '
        'csave
        '
        Me.csave.BackColor = System.Drawing.Color.Yellow
        Me.csave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csave.Location = New System.Drawing.Point(206, 7)
        Me.csave.Margin = New System.Windows.Forms.Padding(4)
        Me.csave.Name = "csave"
        Me.csave.Size = New System.Drawing.Size(92, 51)
        Me.csave.TabIndex = 5018
        Me.csave.Text = "Log Id " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the Period"
        Me.csave.UseVisualStyleBackColor = False
        '
        'saveIssue
        '
        Me.saveIssue.BackColor = System.Drawing.Color.Lime
        Me.saveIssue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveIssue.Location = New System.Drawing.Point(306, 7)
        Me.saveIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.saveIssue.Name = "saveIssue"
        Me.saveIssue.Size = New System.Drawing.Size(105, 50)
        Me.saveIssue.TabIndex = 319
        Me.saveIssue.Text = "Paddy Purchase Log" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the Period"
        Me.saveIssue.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(29, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 5019
        Me.Label4.Text = "Log id"
        '
        'co1
        '
        Me.co1.AutoSize = True
        Me.co1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co1.ForeColor = System.Drawing.Color.Red
        Me.co1.Location = New System.Drawing.Point(264, 491)
        Me.co1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co1.Name = "co1"
        Me.co1.Size = New System.Drawing.Size(39, 13)
        Me.co1.TabIndex = 5028
        Me.co1.Text = "count"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(176, 491)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 5027
        Me.Label5.Text = "No. of Items:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 16)
        Me.Label1.TabIndex = 5026
        Me.Label1.Text = "Item Summary"
        '
        'dg1
        '
        Me.dg1.AllowUserToOrderColumns = True
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(5, 513)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1279, 256)
        Me.dg1.TabIndex = 5025
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(771, 145)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 5024
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        Me.dgSum.Visible = False
        '
        'ti
        '
        Me.ti.AutoSize = True
        Me.ti.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ti.Location = New System.Drawing.Point(7, 491)
        Me.ti.Name = "ti"
        Me.ti.Size = New System.Drawing.Size(83, 16)
        Me.ti.TabIndex = 5023
        Me.ti.Text = "Item Details"
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(98, 3)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(103, 24)
        Me.cNo.TabIndex = 5020
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(264, 148)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(39, 13)
        Me.co2.TabIndex = 5019
        Me.co2.Text = "count"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(932, 145)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(106, 24)
        Me.exp_excel.TabIndex = 5021
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(700, -1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(71, 29)
        Me.Button9.TabIndex = 299
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(176, 148)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 5018
        Me.Label40.Text = "No. of Items:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(630, -1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 29)
        Me.Button1.TabIndex = 300
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dg2
        '
        Me.dg2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(5, 171)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(1279, 307)
        Me.dg2.TabIndex = 5017
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(0, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(199, 66)
        Me.Panel3.TabIndex = 318
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(84, 37)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Start Date:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(15, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(84, 9)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 34)
        Me.Panel1.TabIndex = 5016
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 5023
        Me.Label32.Text = "Log Date:"
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(210, 5)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 5021
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(98, 33)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(103, 22)
        Me.cdat.TabIndex = 5024
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(237, 5)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 5022
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.ceidno)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.ceid)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.cbut)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cloc)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cuna)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ctim)
        Me.Panel2.Controls.Add(Me.cNo)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.downMemo)
        Me.Panel2.Controls.Add(Me.cdat)
        Me.Panel2.Controls.Add(Me.upMemo)
        Me.Panel2.Location = New System.Drawing.Point(533, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(742, 89)
        Me.Panel2.TabIndex = 1395
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(537, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 16)
        Me.Label12.TabIndex = 5036
        Me.Label12.Text = "Effected id No. :"
        '
        'ceidno
        '
        Me.ceidno.Location = New System.Drawing.Point(651, 37)
        Me.ceidno.Name = "ceidno"
        Me.ceidno.Size = New System.Drawing.Size(82, 20)
        Me.ceidno.TabIndex = 5035
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(537, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 16)
        Me.Label11.TabIndex = 5034
        Me.Label11.Text = "Effected id :"
        '
        'ceid
        '
        Me.ceid.Location = New System.Drawing.Point(623, 5)
        Me.ceid.Name = "ceid"
        Me.ceid.Size = New System.Drawing.Size(110, 20)
        Me.ceid.TabIndex = 5033
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(251, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 16)
        Me.Label10.TabIndex = 5032
        Me.Label10.Text = "Access Buttom :"
        '
        'cbut
        '
        Me.cbut.Location = New System.Drawing.Point(362, 60)
        Me.cbut.Name = "cbut"
        Me.cbut.Size = New System.Drawing.Size(164, 20)
        Me.cbut.TabIndex = 5031
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(243, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 16)
        Me.Label9.TabIndex = 5030
        Me.Label9.Text = "Access Location :"
        '
        'cloc
        '
        Me.cloc.Location = New System.Drawing.Point(362, 33)
        Me.cloc.Name = "cloc"
        Me.cloc.Size = New System.Drawing.Size(164, 20)
        Me.cloc.TabIndex = 5029
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(276, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.TabIndex = 5028
        Me.Label7.Text = "User Name :"
        '
        'cuna
        '
        Me.cuna.Location = New System.Drawing.Point(362, 6)
        Me.cuna.Name = "cuna"
        Me.cuna.Size = New System.Drawing.Size(164, 20)
        Me.cuna.TabIndex = 5027
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 5026
        Me.Label2.Text = "Log Time:"
        '
        'ctim
        '
        Me.ctim.Location = New System.Drawing.Point(98, 61)
        Me.ctim.Name = "ctim"
        Me.ctim.Size = New System.Drawing.Size(103, 20)
        Me.ctim.TabIndex = 5025
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.csave)
        Me.Panel4.Controls.Add(Me.saveIssue)
        Me.Panel4.Location = New System.Drawing.Point(4, 41)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1280, 97)
        Me.Panel4.TabIndex = 5022
        '
        'LogScript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 774)
        Me.Controls.Add(Me.co1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.ti)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "LogScript"
        Me.Text = "LogScript"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents csave As System.Windows.Forms.Button
    Friend WithEvents saveIssue As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents co1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents ti As System.Windows.Forms.Label
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctim As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ceid As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbut As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cloc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cuna As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ceidno As System.Windows.Forms.TextBox
End Class
