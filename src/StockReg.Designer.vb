Partial Class StockReg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ti = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.God = New System.Windows.Forms.ComboBox
        Me.uni1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.balSumm = New System.Windows.Forms.Button
        Me.balDetail = New System.Windows.Forms.Button
        Me.balALL = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.co2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.dp = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.details = New System.Windows.Forms.Button
        Me.dgSum = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.summery = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ti
        '
        Me.ti.AutoSize = True
        Me.ti.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ti.ForeColor = System.Drawing.Color.Black
        Me.ti.Location = New System.Drawing.Point(422, 8)
        Me.ti.Name = "ti"
        Me.ti.Size = New System.Drawing.Size(145, 22)
        Me.ti.TabIndex = 1431
        Me.ti.Text = "Stock Register"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(159, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 16)
        Me.Label5.TabIndex = 1776
        Me.Label5.Text = "Item Name"
        '
        'cnam
        '
        Me.cnam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(241, 84)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(441, 24)
        Me.cnam.TabIndex = 1777
        '
        'God
        '
        Me.God.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.God.ForeColor = System.Drawing.Color.Black
        Me.God.FormatString = "N0"
        Me.God.FormattingEnabled = True
        Me.God.Location = New System.Drawing.Point(241, 48)
        Me.God.Name = "God"
        Me.God.Size = New System.Drawing.Size(208, 24)
        Me.God.TabIndex = 3006
        '
        'uni1
        '
        Me.uni1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni1.FormatString = "N0"
        Me.uni1.FormattingEnabled = True
        Me.uni1.Location = New System.Drawing.Point(731, 86)
        Me.uni1.Name = "uni1"
        Me.uni1.Size = New System.Drawing.Size(79, 24)
        Me.uni1.Sorted = True
        Me.uni1.TabIndex = 6023
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(690, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 6022
        Me.Label11.Text = "Unit:"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.ti)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1280, 39)
        Me.Panel2.TabIndex = 6024
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(760, 4)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 29)
        Me.Button4.TabIndex = 1433
        Me.Button4.Text = "Refresh"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(849, 4)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 29)
        Me.Button5.TabIndex = 1432
        Me.Button5.Text = "Close"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(123, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 6005
        Me.Label1.Text = "Rack/Location:"
        '
        'balSumm
        '
        Me.balSumm.BackColor = System.Drawing.Color.Cyan
        Me.balSumm.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.balSumm.ForeColor = System.Drawing.Color.Black
        Me.balSumm.Location = New System.Drawing.Point(591, 309)
        Me.balSumm.Margin = New System.Windows.Forms.Padding(4)
        Me.balSumm.Name = "balSumm"
        Me.balSumm.Size = New System.Drawing.Size(208, 29)
        Me.balSumm.TabIndex = 6025
        Me.balSumm.Text = "Summary Balance"
        Me.balSumm.UseVisualStyleBackColor = False
        Me.balSumm.Visible = False
        '
        'balDetail
        '
        Me.balDetail.BackColor = System.Drawing.Color.Cyan
        Me.balDetail.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.balDetail.ForeColor = System.Drawing.Color.Black
        Me.balDetail.Location = New System.Drawing.Point(818, 309)
        Me.balDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.balDetail.Name = "balDetail"
        Me.balDetail.Size = New System.Drawing.Size(210, 29)
        Me.balDetail.TabIndex = 6026
        Me.balDetail.Text = "Day by Day Balance"
        Me.balDetail.UseVisualStyleBackColor = False
        Me.balDetail.Visible = False
        '
        'balALL
        '
        Me.balALL.BackColor = System.Drawing.Color.Cyan
        Me.balALL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.balALL.ForeColor = System.Drawing.Color.Black
        Me.balALL.Location = New System.Drawing.Point(67, 220)
        Me.balALL.Margin = New System.Windows.Forms.Padding(4)
        Me.balALL.Name = "balALL"
        Me.balALL.Size = New System.Drawing.Size(98, 62)
        Me.balALL.TabIndex = 6027
        Me.balALL.Text = "ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "w/o Site"
        Me.balALL.UseVisualStyleBackColor = False
        Me.balALL.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Cyan
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(410, 220)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 62)
        Me.Button6.TabIndex = 6028
        Me.Button6.Text = "ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with Site"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Cyan
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(173, 220)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(98, 62)
        Me.Button7.TabIndex = 6029
        Me.Button7.Text = "Used Items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "w/o Site"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Cyan
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(279, 220)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(98, 62)
        Me.Button8.TabIndex = 6030
        Me.Button8.Text = "UnUsed Items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "w/o Site"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(128, 159)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 6033
        Me.co2.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(17, 159)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(108, 16)
        Me.Label46.TabIndex = 6032
        Me.Label46.Text = "Stock Item List"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg1
        '
        Me.dg1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.BackgroundColor = System.Drawing.Color.Silver
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.Location = New System.Drawing.Point(3, 183)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1277, 526)
        Me.dg1.TabIndex = 6031
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(592, 220)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(259, 66)
        Me.Panel3.TabIndex = 6034
        Me.Panel3.Visible = False
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(153, 38)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(19, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 13)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Reporting Start Date:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(84, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(153, 10)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'dp
        '
        Me.dp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp.Location = New System.Drawing.Point(861, 259)
        Me.dp.Name = "dp"
        Me.dp.Size = New System.Drawing.Size(96, 21)
        Me.dp.TabIndex = 6035
        Me.dp.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(857, 234)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 6036
        Me.Label9.Text = "Stock End Date"
        Me.Label9.Visible = False
        '
        'details
        '
        Me.details.BackColor = System.Drawing.Color.Yellow
        Me.details.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.details.ForeColor = System.Drawing.Color.Black
        Me.details.Location = New System.Drawing.Point(474, 119)
        Me.details.Margin = New System.Windows.Forms.Padding(4)
        Me.details.Name = "details"
        Me.details.Size = New System.Drawing.Size(208, 29)
        Me.details.TabIndex = 6037
        Me.details.Text = "Details"
        Me.details.UseVisualStyleBackColor = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(1110, 150)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 6039
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(976, 150)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 23)
        Me.exp_excel.TabIndex = 6038
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'summery
        '
        Me.summery.BackColor = System.Drawing.Color.Yellow
        Me.summery.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.summery.ForeColor = System.Drawing.Color.Black
        Me.summery.Location = New System.Drawing.Point(241, 119)
        Me.summery.Margin = New System.Windows.Forms.Padding(4)
        Me.summery.Name = "summery"
        Me.summery.Size = New System.Drawing.Size(208, 29)
        Me.summery.TabIndex = 6040
        Me.summery.Text = "Summary"
        Me.summery.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Cyan
        Me.Button1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(731, 119)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(166, 29)
        Me.Button1.TabIndex = 6041
        Me.Button1.Text = "Stock Valuation"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'StockReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 722)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.summery)
        Me.Controls.Add(Me.balDetail)
        Me.Controls.Add(Me.balSumm)
        Me.Controls.Add(Me.dp)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.balALL)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.details)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.uni1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.God)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cnam)
        Me.Name = "StockReg"
        Me.Text = "Sample Builders Pvt. Ltd."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ti As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents God As System.Windows.Forms.ComboBox
    Friend WithEvents uni1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
