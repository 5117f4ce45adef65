<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IssueReturnNotUse
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cno = New System.Windows.Forms.ComboBox
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.printItem = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.uni1 = New System.Windows.Forms.TextBox
        Me.qty = New System.Windows.Forms.TextBox
        Me.rem1 = New System.Windows.Forms.TextBox
        Me.cnam1 = New System.Windows.Forms.ComboBox
        Me.btnsave = New System.Windows.Forms.Button
        Me.dele_item = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.loc1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.modify_item = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.sit = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.saveMast = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.clForm = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.tno = New System.Windows.Forms.ComboBox
        Me.crem = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tab1 = New System.Windows.Forms.Panel
        Me.qtyOrg = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grnNo = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.RefNo = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.co2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.co = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.tab1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'cno
        Me.cno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cno.FormattingEnabled = True
        Me.cno.Location = New System.Drawing.Point(125, 40)
        Me.cno.Name = "cno"
        Me.cno.Size = New System.Drawing.Size(107, 24)
        Me.cno.TabIndex = 400
        'cdat
        Me.cdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(125, 74)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(107, 22)
        Me.cdat.TabIndex = 402
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(47, 77)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 14)
        Me.Label28.TabIndex = 104
        Me.Label28.Text = "Issue Date"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(60, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 14)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "Issue No"
        'printItem
        Me.printItem.BackColor = System.Drawing.Color.Cyan
        Me.printItem.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printItem.Location = New System.Drawing.Point(616, 175)
        Me.printItem.Name = "printItem"
        Me.printItem.Size = New System.Drawing.Size(46, 63)
        Me.printItem.TabIndex = 1415
        Me.printItem.Text = "Print Issue"
        Me.printItem.UseVisualStyleBackColor = False
        Me.printItem.Visible = False
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(798, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 16)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Comments"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(671, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 16)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Return Qty."
        'uni1
        Me.uni1.Enabled = False
        Me.uni1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni1.Location = New System.Drawing.Point(438, 38)
        Me.uni1.Name = "uni1"
        Me.uni1.Size = New System.Drawing.Size(53, 21)
        Me.uni1.TabIndex = 504
        'qty
        Me.qty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty.Location = New System.Drawing.Point(668, 39)
        Me.qty.Name = "qty"
        Me.qty.Size = New System.Drawing.Size(87, 21)
        Me.qty.TabIndex = 506
        Me.qty.Text = "0"
        'rem1
        Me.rem1.Enabled = False
        Me.rem1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rem1.Location = New System.Drawing.Point(787, 37)
        Me.rem1.Multiline = True
        Me.rem1.Name = "rem1"
        Me.rem1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rem1.Size = New System.Drawing.Size(119, 39)
        Me.rem1.TabIndex = 508
        'cnam1
        Me.cnam1.Enabled = False
        Me.cnam1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam1.FormattingEnabled = True
        Me.cnam1.Location = New System.Drawing.Point(10, 39)
        Me.cnam1.Name = "cnam1"
        Me.cnam1.Size = New System.Drawing.Size(268, 20)
        Me.cnam1.TabIndex = 500
        'btnsave
        Me.btnsave.BackColor = System.Drawing.Color.Lime
        Me.btnsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave.ForeColor = System.Drawing.Color.Black
        Me.btnsave.Location = New System.Drawing.Point(1132, 271)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(132, 41)
        Me.btnsave.TabIndex = 510
        Me.btnsave.Text = "Save Item"
        Me.btnsave.UseVisualStyleBackColor = False
        Me.btnsave.Visible = False
        'dele_item
        Me.dele_item.BackColor = System.Drawing.Color.Lime
        Me.dele_item.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dele_item.ForeColor = System.Drawing.Color.Black
        Me.dele_item.Location = New System.Drawing.Point(953, 271)
        Me.dele_item.Name = "dele_item"
        Me.dele_item.Size = New System.Drawing.Size(73, 87)
        Me.dele_item.TabIndex = 132
        Me.dele_item.Text = "Save Retuen  Item"
        Me.dele_item.UseVisualStyleBackColor = False
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(132, 16)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Item To Be Return"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'loc1
        Me.loc1.Enabled = False
        Me.loc1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc1.FormatString = "N0"
        Me.loc1.FormattingEnabled = True
        Me.loc1.Location = New System.Drawing.Point(511, 39)
        Me.loc1.Name = "loc1"
        Me.loc1.Size = New System.Drawing.Size(115, 20)
        Me.loc1.TabIndex = 502
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(531, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 32)
        Me.Label8.TabIndex = 6004
        Me.Label8.Text = "From" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(446, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 16)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Unit"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'modify_item
        Me.modify_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.modify_item.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modify_item.ForeColor = System.Drawing.Color.Black
        Me.modify_item.Location = New System.Drawing.Point(549, 119)
        Me.modify_item.Name = "modify_item"
        Me.modify_item.Size = New System.Drawing.Size(62, 42)
        Me.modify_item.TabIndex = 133
        Me.modify_item.Text = "Modify Master"
        Me.modify_item.UseVisualStyleBackColor = False
        Me.modify_item.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(50, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 14)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "From Site "
        'sit
        Me.sit.Enabled = False
        Me.sit.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sit.FormattingEnabled = True
        Me.sit.Location = New System.Drawing.Point(125, 106)
        Me.sit.Name = "sit"
        Me.sit.Size = New System.Drawing.Size(208, 20)
        Me.sit.TabIndex = 404
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(548, 68)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(63, 40)
        Me.Button3.TabIndex = 152
        Me.Button3.Text = "Delete Master"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        'saveMast
        Me.saveMast.BackColor = System.Drawing.Color.Lime
        Me.saveMast.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMast.ForeColor = System.Drawing.Color.Black
        Me.saveMast.Location = New System.Drawing.Point(547, 176)
        Me.saveMast.Name = "saveMast"
        Me.saveMast.Size = New System.Drawing.Size(64, 63)
        Me.saveMast.TabIndex = 410
        Me.saveMast.Text = "Save Master"
        Me.saveMast.UseVisualStyleBackColor = False
        Me.saveMast.Visible = False
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.clForm)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 30)
        Me.Panel1.TabIndex = 155
        'clForm
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clForm.Location = New System.Drawing.Point(1035, 2)
        Me.clForm.Margin = New System.Windows.Forms.Padding(4)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(74, 27)
        Me.clForm.TabIndex = 1313
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = False
        'new_inv
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(952, 1)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(76, 28)
        Me.new_inv.TabIndex = 1312
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(288, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 22)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Return Issue Item"
        'upMemo
        Me.upMemo.Location = New System.Drawing.Point(276, 40)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1414
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        'downMemo
        Me.downMemo.Location = New System.Drawing.Point(245, 40)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1413
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(51, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 14)
        Me.Label15.TabIndex = 5043
        Me.Label15.Text = "Vehicle No."
        'tno
        Me.tno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = True
        Me.tno.Location = New System.Drawing.Point(125, 173)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(170, 21)
        Me.tno.TabIndex = 406
        'crem
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(125, 204)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(172, 54)
        Me.crem.TabIndex = 5063
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(63, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 16)
        Me.Label24.TabIndex = 5064
        Me.Label24.Text = "Remark:"
        'tab1
        Me.tab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab1.Controls.Add(Me.qtyOrg)
        Me.tab1.Controls.Add(Me.Label1)
        Me.tab1.Controls.Add(Me.grnNo)
        Me.tab1.Controls.Add(Me.Label42)
        Me.tab1.Controls.Add(Me.rem1)
        Me.tab1.Controls.Add(Me.Label21)
        Me.tab1.Controls.Add(Me.Label17)
        Me.tab1.Controls.Add(Me.qty)
        Me.tab1.Controls.Add(Me.Label19)
        Me.tab1.Controls.Add(Me.cnam1)
        Me.tab1.Controls.Add(Me.uni1)
        Me.tab1.Controls.Add(Me.Label8)
        Me.tab1.Controls.Add(Me.loc1)
        Me.tab1.Controls.Add(Me.Label27)
        Me.tab1.Enabled = False
        Me.tab1.Location = New System.Drawing.Point(12, 266)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(935, 95)
        Me.tab1.TabIndex = 5065
        'qtyOrg
        Me.qtyOrg.Enabled = False
        Me.qtyOrg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtyOrg.Location = New System.Drawing.Point(668, 69)
        Me.qtyOrg.Name = "qtyOrg"
        Me.qtyOrg.Size = New System.Drawing.Size(87, 21)
        Me.qtyOrg.TabIndex = 6010
        Me.qtyOrg.Text = "0"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(586, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 6009
        Me.Label1.Text = "Issue Qty."
        'grnNo
        Me.grnNo.Enabled = False
        Me.grnNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grnNo.Location = New System.Drawing.Point(292, 37)
        Me.grnNo.Name = "grnNo"
        Me.grnNo.Size = New System.Drawing.Size(133, 22)
        Me.grnNo.TabIndex = 6008
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(305, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 6007
        Me.Label42.Text = "Item GRN No"
        'RefNo
        Me.RefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNo.FormatString = "N0"
        Me.RefNo.FormattingEnabled = True
        Me.RefNo.Location = New System.Drawing.Point(127, 138)
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Size = New System.Drawing.Size(170, 23)
        Me.RefNo.TabIndex = 5066
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(23, 142)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 16)
        Me.Label43.TabIndex = 5067
        Me.Label43.Text = "Issue Ref. No.:"
        'co2
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(658, 38)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 5073
        Me.co2.Text = "count"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(534, 38)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(114, 16)
        Me.Label46.TabIndex = 5072
        Me.Label46.Text = "Return Item List"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'dg2
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.BackgroundColor = System.Drawing.Color.Silver
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg2.Location = New System.Drawing.Point(462, 63)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(806, 190)
        Me.dg2.TabIndex = 5071
        'dg1
        Me.dg1.AllowUserToOrderColumns = True
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.BackgroundColor = System.Drawing.Color.Silver
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle4
        Me.dg1.Location = New System.Drawing.Point(12, 418)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1256, 297)
        Me.dg1.TabIndex = 5074
        'co
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(132, 389)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 5076
        Me.co.Text = "count"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 389)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 5075
        Me.Label2.Text = "Issue Item List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'IssueReturnNotUse
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1276, 747)
        Me.ControlBox = False
        Me.Controls.Add(Me.modify_item)
        Me.Controls.Add(Me.printItem)
        Me.Controls.Add(Me.saveMast)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.RefNo)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.dele_item)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.crem)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tno)
        Me.Controls.Add(Me.upMemo)
        Me.Controls.Add(Me.downMemo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cno)
        Me.Controls.Add(Me.sit)
        Me.Controls.Add(Me.cdat)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label13)
        Me.MaximizeBox = False
        Me.Name = "IssueReturn"
        Me.Text = "Sample Traders Co."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uni1 As System.Windows.Forms.TextBox
    Friend WithEvents qty As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cnam1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents rem1 As System.Windows.Forms.TextBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sit As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents saveMast As System.Windows.Forms.Button
    Friend WithEvents cno As System.Windows.Forms.ComboBox
    Friend WithEvents dele_item As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents modify_item As System.Windows.Forms.Button
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents printItem As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents loc1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Friend WithEvents crem As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tab1 As System.Windows.Forms.Panel
    Friend WithEvents RefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents grnNo As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents qtyOrg As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
