<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashBoardSelect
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.co1 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.co3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dg3 = New System.Windows.Forms.DataGridView()
        Me.co4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dg4 = New System.Windows.Forms.DataGridView()
        Me.co5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dg5 = New System.Windows.Forms.DataGridView()
        Me.co6 = New System.Windows.Forms.Label()
        Me.dg6 = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rd22 = New System.Windows.Forms.RadioButton()
        Me.rd11 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.co7 = New System.Windows.Forms.Label()
        Me.dg7 = New System.Windows.Forms.DataGridView()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.gr = New System.Windows.Forms.ComboBox()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(891, 11)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(77, 22)
        Me.Button9.TabIndex = 2382
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(1110, 10)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 6044
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        Me.dgSum.Visible = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(976, 10)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 23)
        Me.exp_excel.TabIndex = 6043
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        Me.exp_excel.Visible = False
        '
        'co1
        '
        Me.co1.AutoSize = True
        Me.co1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co1.ForeColor = System.Drawing.Color.Red
        Me.co1.Location = New System.Drawing.Point(140, 19)
        Me.co1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co1.Name = "co1"
        Me.co1.Size = New System.Drawing.Size(42, 15)
        Me.co1.TabIndex = 6042
        Me.co1.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(17, 19)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(73, 16)
        Me.Label46.TabIndex = 6041
        Me.Label46.Text = "Purchase"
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle9
        Me.dg1.Location = New System.Drawing.Point(13, 43)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg1.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dg1.Size = New System.Drawing.Size(1218, 134)
        Me.dg1.TabIndex = 6040
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(140, 181)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(38, 14)
        Me.co2.TabIndex = 6047
        Me.co2.Text = "count"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 14)
        Me.Label2.TabIndex = 6046
        Me.Label2.Text = "Purchase Return"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg2
        '
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dg2.BackgroundColor = System.Drawing.Color.Silver
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg2.Location = New System.Drawing.Point(13, 199)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg2.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dg2.Size = New System.Drawing.Size(1218, 100)
        Me.dg2.TabIndex = 6045
        '
        'co3
        '
        Me.co3.AutoSize = True
        Me.co3.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co3.ForeColor = System.Drawing.Color.Red
        Me.co3.Location = New System.Drawing.Point(137, 302)
        Me.co3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co3.Name = "co3"
        Me.co3.Size = New System.Drawing.Size(41, 15)
        Me.co3.TabIndex = 6050
        Me.co3.Text = "count"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 6049
        Me.Label4.Text = "Issue"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg3
        '
        Me.dg3.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dg3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dg3.BackgroundColor = System.Drawing.Color.Silver
        Me.dg3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg3.DefaultCellStyle = DataGridViewCellStyle4
        Me.dg3.Location = New System.Drawing.Point(13, 321)
        Me.dg3.Margin = New System.Windows.Forms.Padding(4)
        Me.dg3.Name = "dg3"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg3.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dg3.Size = New System.Drawing.Size(1218, 115)
        Me.dg3.TabIndex = 6048
        '
        'co4
        '
        Me.co4.AutoSize = True
        Me.co4.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co4.ForeColor = System.Drawing.Color.Red
        Me.co4.Location = New System.Drawing.Point(140, 444)
        Me.co4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co4.Name = "co4"
        Me.co4.Size = New System.Drawing.Size(38, 14)
        Me.co4.TabIndex = 6053
        Me.co4.Text = "count"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 444)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 14)
        Me.Label6.TabIndex = 6052
        Me.Label6.Text = "Issue Return"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg4
        '
        Me.dg4.AllowUserToOrderColumns = True
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.dg4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dg4.BackgroundColor = System.Drawing.Color.Silver
        Me.dg4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg4.DefaultCellStyle = DataGridViewCellStyle13
        Me.dg4.Location = New System.Drawing.Point(13, 462)
        Me.dg4.Margin = New System.Windows.Forms.Padding(4)
        Me.dg4.Name = "dg4"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg4.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dg4.Size = New System.Drawing.Size(1218, 94)
        Me.dg4.TabIndex = 6051
        '
        'co5
        '
        Me.co5.AutoSize = True
        Me.co5.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co5.ForeColor = System.Drawing.Color.Red
        Me.co5.Location = New System.Drawing.Point(140, 560)
        Me.co5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co5.Name = "co5"
        Me.co5.Size = New System.Drawing.Size(38, 14)
        Me.co5.TabIndex = 6056
        Me.co5.Text = "count"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 560)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 14)
        Me.Label8.TabIndex = 6055
        Me.Label8.Text = "Transfer-In"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg5
        '
        Me.dg5.AllowUserToOrderColumns = True
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.dg5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dg5.BackgroundColor = System.Drawing.Color.Silver
        Me.dg5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg5.DefaultCellStyle = DataGridViewCellStyle8
        Me.dg5.Location = New System.Drawing.Point(13, 578)
        Me.dg5.Margin = New System.Windows.Forms.Padding(4)
        Me.dg5.Name = "dg5"
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg5.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dg5.Size = New System.Drawing.Size(1218, 131)
        Me.dg5.TabIndex = 6054
        '
        'co6
        '
        Me.co6.AutoSize = True
        Me.co6.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co6.ForeColor = System.Drawing.Color.Red
        Me.co6.Location = New System.Drawing.Point(140, 713)
        Me.co6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co6.Name = "co6"
        Me.co6.Size = New System.Drawing.Size(38, 14)
        Me.co6.TabIndex = 6059
        Me.co6.Text = "count"
        '
        'dg6
        '
        Me.dg6.AllowUserToOrderColumns = True
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.dg6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dg6.BackgroundColor = System.Drawing.Color.Silver
        Me.dg6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg6.DefaultCellStyle = DataGridViewCellStyle17
        Me.dg6.Location = New System.Drawing.Point(13, 731)
        Me.dg6.Margin = New System.Windows.Forms.Padding(4)
        Me.dg6.Name = "dg6"
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg6.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dg6.Size = New System.Drawing.Size(1218, 106)
        Me.dg6.TabIndex = 6057
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 713)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 14)
        Me.Label12.TabIndex = 6061
        Me.Label12.Text = "Damage"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rd22
        '
        Me.rd22.AutoSize = True
        Me.rd22.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd22.ForeColor = System.Drawing.Color.Red
        Me.rd22.Location = New System.Drawing.Point(399, 12)
        Me.rd22.Name = "rd22"
        Me.rd22.Size = New System.Drawing.Size(195, 22)
        Me.rd22.TabIndex = 6064
        Me.rd22.Text = "GRN No. based Details"
        Me.rd22.UseVisualStyleBackColor = True
        '
        'rd11
        '
        Me.rd11.AutoSize = True
        Me.rd11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd11.ForeColor = System.Drawing.Color.Red
        Me.rd11.Location = New System.Drawing.Point(223, 12)
        Me.rd11.Name = "rd11"
        Me.rd11.Size = New System.Drawing.Size(153, 22)
        Me.rd11.TabIndex = 6063
        Me.rd11.Text = "PO based Details"
        Me.rd11.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(1225, 719)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(165, 383)
        Me.Panel1.TabIndex = 6065
        Me.Panel1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 841)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 6068
        Me.Label1.Text = "Stock Item"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'co7
        '
        Me.co7.AutoSize = True
        Me.co7.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co7.ForeColor = System.Drawing.Color.Red
        Me.co7.Location = New System.Drawing.Point(140, 841)
        Me.co7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co7.Name = "co7"
        Me.co7.Size = New System.Drawing.Size(38, 14)
        Me.co7.TabIndex = 6067
        Me.co7.Text = "count"
        '
        'dg7
        '
        Me.dg7.AllowUserToOrderColumns = True
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.dg7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dg7.BackgroundColor = System.Drawing.Color.Silver
        Me.dg7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg7.DefaultCellStyle = DataGridViewCellStyle20
        Me.dg7.Location = New System.Drawing.Point(13, 859)
        Me.dg7.Margin = New System.Windows.Forms.Padding(4)
        Me.dg7.Name = "dg7"
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dg7.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dg7.Size = New System.Drawing.Size(1218, 131)
        Me.dg7.TabIndex = 6066
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(651, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(59, 15)
        Me.Label42.TabIndex = 6069
        Me.Label42.Text = "GRN No"
        '
        'gr
        '
        Me.gr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr.FormatString = "N0"
        Me.gr.FormattingEnabled = True
        Me.gr.Location = New System.Drawing.Point(716, 10)
        Me.gr.Name = "gr"
        Me.gr.Size = New System.Drawing.Size(151, 24)
        Me.gr.TabIndex = 6070
        '
        'DashBoardSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 778)
        Me.Controls.Add(Me.gr)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.co7)
        Me.Controls.Add(Me.dg7)
        Me.Controls.Add(Me.rd22)
        Me.Controls.Add(Me.rd11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.co6)
        Me.Controls.Add(Me.dg6)
        Me.Controls.Add(Me.co5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dg5)
        Me.Controls.Add(Me.co4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dg4)
        Me.Controls.Add(Me.co3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dg3)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.co1)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DashBoardSelect"
        Me.Text = "CodeSelect"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Public WithEvents co1 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents dg1 As System.Windows.Forms.DataGridView
    Public WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents dg2 As System.Windows.Forms.DataGridView
    Public WithEvents co3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents dg3 As System.Windows.Forms.DataGridView
    Public WithEvents co4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents dg4 As System.Windows.Forms.DataGridView
    Public WithEvents co5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents dg5 As System.Windows.Forms.DataGridView
    Public WithEvents co6 As System.Windows.Forms.Label
    Public WithEvents dg6 As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents rd22 As System.Windows.Forms.RadioButton
    Public WithEvents rd11 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents co7 As System.Windows.Forms.Label
    Public WithEvents dg7 As System.Windows.Forms.DataGridView
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents gr As System.Windows.Forms.ComboBox
End Class
