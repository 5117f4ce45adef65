<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IssueRetu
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
        Me.cno = New System.Windows.Forms.ComboBox
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.saveDocu = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.allM = New System.Windows.Forms.Button
        Me.iBy = New System.Windows.Forms.ComboBox
        Me.exp_excel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtqty = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtitem = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.totq = New System.Windows.Forms.Label
        Me.iad = New System.Windows.Forms.ComboBox
        Me.co = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label9 = New System.Windows.Forms.Label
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
        Me.Button5 = New System.Windows.Forms.Button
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
        Me.Label16 = New System.Windows.Forms.Label
        Me.alrqty = New System.Windows.Forms.TextBox
        Me.loc2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.issqty = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.grnNo = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.RefNo = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.co2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.issDat = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.stat = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.flat = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.floor = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Rno = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.issRefNo = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.tab1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cno
        '
        Me.cno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cno.FormattingEnabled = True
        Me.cno.Location = New System.Drawing.Point(148, 41)
        Me.cno.Name = "cno"
        Me.cno.Size = New System.Drawing.Size(96, 24)
        Me.cno.TabIndex = 400
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(148, 131)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(96, 22)
        Me.cdat.TabIndex = 402
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(61, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 14)
        Me.Label28.TabIndex = 104
        Me.Label28.Text = "Return Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(9, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 14)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "Issue No. For Return"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.saveDocu)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.allM)
        Me.GroupBox9.Controls.Add(Me.iBy)
        Me.GroupBox9.Controls.Add(Me.exp_excel)
        Me.GroupBox9.Controls.Add(Me.GroupBox1)
        Me.GroupBox9.Controls.Add(Me.Button4)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Button1)
        Me.GroupBox9.Controls.Add(Me.totq)
        Me.GroupBox9.Controls.Add(Me.iad)
        Me.GroupBox9.Controls.Add(Me.co)
        Me.GroupBox9.Controls.Add(Me.dg1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(12, 479)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1252, 266)
        Me.GroupBox9.TabIndex = 149
        Me.GroupBox9.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(254, 12)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(271, 15)
        Me.Label12.TabIndex = 5075
        Me.Label12.Text = "To Delete Entry Double Click on Any Cell of Row"
        Me.Label12.UseWaitCursor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 5072
        Me.Label6.Text = "Issue Items"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'saveDocu
        '
        Me.saveDocu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.saveDocu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveDocu.Location = New System.Drawing.Point(958, 111)
        Me.saveDocu.Name = "saveDocu"
        Me.saveDocu.Size = New System.Drawing.Size(225, 36)
        Me.saveDocu.TabIndex = 5041
        Me.saveDocu.Text = "Display/Save Scan Issue" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "JPG files (*.jpg)|*.jpg"
        Me.saveDocu.UseVisualStyleBackColor = False
        Me.saveDocu.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(462, 201)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 16)
        Me.Label1.TabIndex = 2387
        Me.Label1.Text = "Issue Initiated By"
        Me.Label1.Visible = False
        '
        'allM
        '
        Me.allM.BackColor = System.Drawing.Color.Yellow
        Me.allM.Location = New System.Drawing.Point(851, 172)
        Me.allM.Name = "allM"
        Me.allM.Size = New System.Drawing.Size(131, 28)
        Me.allM.TabIndex = 222
        Me.allM.Text = "All  Issue"
        Me.allM.UseVisualStyleBackColor = False
        Me.allM.Visible = False
        '
        'iBy
        '
        Me.iBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iBy.FormattingEnabled = True
        Me.iBy.Location = New System.Drawing.Point(598, 198)
        Me.iBy.Name = "iBy"
        Me.iBy.Size = New System.Drawing.Size(278, 24)
        Me.iBy.TabIndex = 408
        Me.iBy.Visible = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(1018, 48)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(135, 28)
        Me.exp_excel.TabIndex = 1437
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtqty)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtitem)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(636, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 76)
        Me.GroupBox1.TabIndex = 151
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quantity On Hand"
        Me.GroupBox1.Visible = False
        '
        'txtqty
        '
        Me.txtqty.BackColor = System.Drawing.Color.White
        Me.txtqty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqty.Location = New System.Drawing.Point(70, 46)
        Me.txtqty.Name = "txtqty"
        Me.txtqty.Size = New System.Drawing.Size(117, 21)
        Me.txtqty.TabIndex = 105
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Quantity"
        '
        'txtitem
        '
        Me.txtitem.BackColor = System.Drawing.Color.White
        Me.txtitem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtitem.Location = New System.Drawing.Point(47, 19)
        Me.txtitem.Name = "txtitem"
        Me.txtitem.Size = New System.Drawing.Size(175, 20)
        Me.txtitem.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(7, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Item"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(324, 132)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(124, 26)
        Me.Button4.TabIndex = 2385
        Me.Button4.Text = "New Item && Site"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(250, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 101
        Me.Label5.Text = "Address"
        Me.Label5.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Cyan
        Me.Button1.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1024, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(178, 41)
        Me.Button1.TabIndex = 2388
        Me.Button1.Text = "Print Report"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'totq
        '
        Me.totq.AutoSize = True
        Me.totq.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totq.ForeColor = System.Drawing.Color.Black
        Me.totq.Location = New System.Drawing.Point(579, 14)
        Me.totq.Name = "totq"
        Me.totq.Size = New System.Drawing.Size(32, 16)
        Me.totq.TabIndex = 157
        Me.totq.Text = "totq"
        Me.totq.Visible = False
        '
        'iad
        '
        Me.iad.FormattingEnabled = True
        Me.iad.Location = New System.Drawing.Point(324, 59)
        Me.iad.Name = "iad"
        Me.iad.Size = New System.Drawing.Size(251, 24)
        Me.iad.TabIndex = 43
        Me.iad.Visible = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(118, 13)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(43, 16)
        Me.co.TabIndex = 156
        Me.co.Text = "count"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(11, 37)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1232, 209)
        Me.dg1.TabIndex = 2387
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(262, 281)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(271, 15)
        Me.Label9.TabIndex = 2386
        Me.Label9.Text = "To Delete Entry Double Click on Any Cell of Row"
        Me.Label9.UseWaitCursor = True
        '
        'printItem
        '
        Me.printItem.BackColor = System.Drawing.Color.Cyan
        Me.printItem.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printItem.Location = New System.Drawing.Point(1154, 98)
        Me.printItem.Name = "printItem"
        Me.printItem.Size = New System.Drawing.Size(97, 46)
        Me.printItem.TabIndex = 1415
        Me.printItem.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Issue-Return"
        Me.printItem.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(794, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 16)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Return Comments"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(675, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 16)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Return Qty."
        '
        'uni1
        '
        Me.uni1.Enabled = False
        Me.uni1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni1.Location = New System.Drawing.Point(438, 38)
        Me.uni1.Name = "uni1"
        Me.uni1.Size = New System.Drawing.Size(53, 21)
        Me.uni1.TabIndex = 504
        '
        'qty
        '
        Me.qty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty.Location = New System.Drawing.Point(678, 38)
        Me.qty.Name = "qty"
        Me.qty.Size = New System.Drawing.Size(81, 21)
        Me.qty.TabIndex = 506
        Me.qty.Text = "0"
        '
        'rem1
        '
        Me.rem1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rem1.Location = New System.Drawing.Point(797, 30)
        Me.rem1.Multiline = True
        Me.rem1.Name = "rem1"
        Me.rem1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rem1.Size = New System.Drawing.Size(184, 41)
        Me.rem1.TabIndex = 508
        '
        'cnam1
        '
        Me.cnam1.Enabled = False
        Me.cnam1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam1.FormattingEnabled = True
        Me.cnam1.Location = New System.Drawing.Point(10, 37)
        Me.cnam1.Name = "cnam1"
        Me.cnam1.Size = New System.Drawing.Size(268, 20)
        Me.cnam1.TabIndex = 500
        '
        'btnsave
        '
        Me.btnsave.BackColor = System.Drawing.Color.Lime
        Me.btnsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave.ForeColor = System.Drawing.Color.Black
        Me.btnsave.Location = New System.Drawing.Point(992, 30)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(85, 35)
        Me.btnsave.TabIndex = 510
        Me.btnsave.Text = "Save Item"
        Me.btnsave.UseVisualStyleBackColor = False
        '
        'dele_item
        '
        Me.dele_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dele_item.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dele_item.ForeColor = System.Drawing.Color.Black
        Me.dele_item.Location = New System.Drawing.Point(1102, 32)
        Me.dele_item.Name = "dele_item"
        Me.dele_item.Size = New System.Drawing.Size(88, 33)
        Me.dele_item.TabIndex = 132
        Me.dele_item.Text = "Delete Item"
        Me.dele_item.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 16)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Item Name "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'loc1
        '
        Me.loc1.Enabled = False
        Me.loc1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc1.FormatString = "N0"
        Me.loc1.FormattingEnabled = True
        Me.loc1.Location = New System.Drawing.Point(511, 39)
        Me.loc1.Name = "loc1"
        Me.loc1.Size = New System.Drawing.Size(143, 20)
        Me.loc1.TabIndex = 502
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(531, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 32)
        Me.Label8.TabIndex = 6004
        Me.Label8.Text = "To" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(446, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 16)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Unit"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'modify_item
        '
        Me.modify_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.modify_item.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modify_item.ForeColor = System.Drawing.Color.Black
        Me.modify_item.Location = New System.Drawing.Point(1076, 41)
        Me.modify_item.Name = "modify_item"
        Me.modify_item.Size = New System.Drawing.Size(67, 49)
        Me.modify_item.TabIndex = 133
        Me.modify_item.Text = "Modify Master"
        Me.modify_item.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(593, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 28)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Return from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Project / Site "
        '
        'sit
        '
        Me.sit.Enabled = False
        Me.sit.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sit.FormattingEnabled = True
        Me.sit.Location = New System.Drawing.Point(687, 44)
        Me.sit.Name = "sit"
        Me.sit.Size = New System.Drawing.Size(211, 20)
        Me.sit.TabIndex = 404
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(1077, 96)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 48)
        Me.Button3.TabIndex = 152
        Me.Button3.Text = "Delete Master"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'saveMast
        '
        Me.saveMast.BackColor = System.Drawing.Color.Lime
        Me.saveMast.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMast.ForeColor = System.Drawing.Color.Black
        Me.saveMast.Location = New System.Drawing.Point(996, 40)
        Me.saveMast.Name = "saveMast"
        Me.saveMast.Size = New System.Drawing.Size(70, 104)
        Me.saveMast.TabIndex = 410
        Me.saveMast.Text = "Save Master"
        Me.saveMast.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(316, 327)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 23)
        Me.Button5.TabIndex = 154
        Me.Button5.Text = "New Issue"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Panel1
        '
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
        '
        'clForm
        '
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clForm.Location = New System.Drawing.Point(1068, -1)
        Me.clForm.Margin = New System.Windows.Forms.Padding(4)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(74, 27)
        Me.clForm.TabIndex = 1313
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(995, -3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(67, 28)
        Me.new_inv.TabIndex = 1312
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(231, 22)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Return Issue Item  Entry"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(284, 97)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1414
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(253, 97)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1413
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(322, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 14)
        Me.Label15.TabIndex = 5043
        Me.Label15.Text = "Vehicle No."
        '
        'tno
        '
        Me.tno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = True
        Me.tno.Location = New System.Drawing.Point(402, 102)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(135, 21)
        Me.tno.TabIndex = 406
        '
        'crem
        '
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(690, 125)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(208, 29)
        Me.crem.TabIndex = 5063
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(687, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 16)
        Me.Label24.TabIndex = 5064
        Me.Label24.Text = "Remark:"
        '
        'tab1
        '
        Me.tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab1.Controls.Add(Me.Label16)
        Me.tab1.Controls.Add(Me.alrqty)
        Me.tab1.Controls.Add(Me.loc2)
        Me.tab1.Controls.Add(Me.Label14)
        Me.tab1.Controls.Add(Me.issqty)
        Me.tab1.Controls.Add(Me.Label11)
        Me.tab1.Controls.Add(Me.grnNo)
        Me.tab1.Controls.Add(Me.Label42)
        Me.tab1.Controls.Add(Me.rem1)
        Me.tab1.Controls.Add(Me.Label21)
        Me.tab1.Controls.Add(Me.dele_item)
        Me.tab1.Controls.Add(Me.Label17)
        Me.tab1.Controls.Add(Me.btnsave)
        Me.tab1.Controls.Add(Me.qty)
        Me.tab1.Controls.Add(Me.Label19)
        Me.tab1.Controls.Add(Me.cnam1)
        Me.tab1.Controls.Add(Me.uni1)
        Me.tab1.Controls.Add(Me.Label8)
        Me.tab1.Controls.Add(Me.loc1)
        Me.tab1.Controls.Add(Me.Label27)
        Me.tab1.Enabled = False
        Me.tab1.Location = New System.Drawing.Point(23, 160)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(1232, 116)
        Me.tab1.TabIndex = 5065
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(726, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 32)
        Me.Label16.TabIndex = 6016
        Me.Label16.Text = "Return to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Location"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'alrqty
        '
        Me.alrqty.Enabled = False
        Me.alrqty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alrqty.Location = New System.Drawing.Point(623, 89)
        Me.alrqty.Name = "alrqty"
        Me.alrqty.Size = New System.Drawing.Size(81, 21)
        Me.alrqty.TabIndex = 6014
        Me.alrqty.Text = "0"
        '
        'loc2
        '
        Me.loc2.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc2.FormatString = "N0"
        Me.loc2.FormattingEnabled = True
        Me.loc2.Location = New System.Drawing.Point(799, 88)
        Me.loc2.Name = "loc2"
        Me.loc2.Size = New System.Drawing.Size(182, 20)
        Me.loc2.TabIndex = 6015
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(606, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 16)
        Me.Label14.TabIndex = 6013
        Me.Label14.Text = "Already Return"
        '
        'issqty
        '
        Me.issqty.Enabled = False
        Me.issqty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.issqty.Location = New System.Drawing.Point(515, 89)
        Me.issqty.Name = "issqty"
        Me.issqty.Size = New System.Drawing.Size(83, 21)
        Me.issqty.TabIndex = 6012
        Me.issqty.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(512, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 6011
        Me.Label11.Text = "Issue Qty."
        '
        'grnNo
        '
        Me.grnNo.Enabled = False
        Me.grnNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grnNo.Location = New System.Drawing.Point(292, 37)
        Me.grnNo.Name = "grnNo"
        Me.grnNo.Size = New System.Drawing.Size(133, 22)
        Me.grnNo.TabIndex = 6008
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(305, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 6007
        Me.Label42.Text = "Item GRN No"
        '
        'RefNo
        '
        Me.RefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNo.FormatString = "N0"
        Me.RefNo.FormattingEnabled = True
        Me.RefNo.Location = New System.Drawing.Point(402, 130)
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Size = New System.Drawing.Size(135, 23)
        Me.RefNo.TabIndex = 5066
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(290, 134)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 16)
        Me.Label43.TabIndex = 5067
        Me.Label43.Text = "Return Ref. No.:"
        '
        'dg2
        '
        Me.dg2.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.BackgroundColor = System.Drawing.Color.Silver
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(23, 301)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(1232, 174)
        Me.dg2.TabIndex = 5068
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(137, 281)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 5070
        Me.co2.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(31, 281)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 16)
        Me.Label46.TabIndex = 5069
        Me.Label46.Text = "Return Items"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'issDat
        '
        Me.issDat.Enabled = False
        Me.issDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.issDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.issDat.Location = New System.Drawing.Point(402, 39)
        Me.issDat.Name = "issDat"
        Me.issDat.Size = New System.Drawing.Size(135, 22)
        Me.issDat.TabIndex = 5073
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(324, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 14)
        Me.Label10.TabIndex = 5072
        Me.Label10.Text = "Issue Date"
        '
        'stat
        '
        Me.stat.AutoSize = True
        Me.stat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stat.ForeColor = System.Drawing.Color.Red
        Me.stat.Location = New System.Drawing.Point(34, 67)
        Me.stat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.stat.Name = "stat"
        Me.stat.Size = New System.Drawing.Size(25, 15)
        Me.stat.TabIndex = 5074
        Me.stat.Text = "NA"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(253, 40)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 45)
        Me.Button8.TabIndex = 5075
        Me.Button8.Text = "Load Returned Issue"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(544, 127)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 28)
        Me.Button2.TabIndex = 5078
        Me.Button2.Text = "Return of Ref.No."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'flat
        '
        Me.flat.Enabled = False
        Me.flat.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flat.FormatString = "N0"
        Me.flat.FormattingEnabled = True
        Me.flat.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H"})
        Me.flat.Location = New System.Drawing.Point(687, 72)
        Me.flat.Name = "flat"
        Me.flat.Size = New System.Drawing.Size(70, 25)
        Me.flat.TabIndex = 5083
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(649, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 18)
        Me.Label18.TabIndex = 5082
        Me.Label18.Text = "Flat"
        '
        'floor
        '
        Me.floor.Enabled = False
        Me.floor.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.floor.FormatString = "N0"
        Me.floor.FormattingEnabled = True
        Me.floor.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.floor.Location = New System.Drawing.Point(828, 72)
        Me.floor.Name = "floor"
        Me.floor.Size = New System.Drawing.Size(70, 25)
        Me.floor.TabIndex = 5081
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(780, 75)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 18)
        Me.Label39.TabIndex = 5080
        Me.Label39.Text = "Floor"
        '
        'Rno
        '
        Me.Rno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rno.FormattingEnabled = True
        Me.Rno.Location = New System.Drawing.Point(148, 97)
        Me.Rno.Name = "Rno"
        Me.Rno.Size = New System.Drawing.Size(96, 24)
        Me.Rno.TabIndex = 5085
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(60, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 14)
        Me.Label20.TabIndex = 5084
        Me.Label20.Text = "Return No."
        '
        'issRefNo
        '
        Me.issRefNo.Enabled = False
        Me.issRefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.issRefNo.FormatString = "N0"
        Me.issRefNo.FormattingEnabled = True
        Me.issRefNo.Location = New System.Drawing.Point(441, 67)
        Me.issRefNo.Name = "issRefNo"
        Me.issRefNo.Size = New System.Drawing.Size(96, 23)
        Me.issRefNo.TabIndex = 5086
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(329, 71)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 16)
        Me.Label22.TabIndex = 5087
        Me.Label22.Text = "Issue Ref. No.:"
        '
        'IssueRetu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1276, 747)
        Me.Controls.Add(Me.issRefNo)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Rno)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.flat)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.floor)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.stat)
        Me.Controls.Add(Me.issDat)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.RefNo)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.crem)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.tno)
        Me.Controls.Add(Me.modify_item)
        Me.Controls.Add(Me.upMemo)
        Me.Controls.Add(Me.downMemo)
        Me.Controls.Add(Me.printItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cno)
        Me.Controls.Add(Me.sit)
        Me.Controls.Add(Me.cdat)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.saveMast)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox9)
        Me.MaximizeBox = False
        Me.Name = "IssueRetu"
        Me.Text = "Northfield Builders Pvt. Ltd."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents uni1 As System.Windows.Forms.TextBox
    Friend WithEvents qty As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cnam1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents rem1 As System.Windows.Forms.TextBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtqty As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtitem As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sit As System.Windows.Forms.ComboBox
    Friend WithEvents iad As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents saveMast As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cno As System.Windows.Forms.ComboBox
    Friend WithEvents dele_item As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents totq As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents modify_item As System.Windows.Forms.Button
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents printItem As System.Windows.Forms.Button
    Friend WithEvents allM As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents saveDocu As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents loc1 As System.Windows.Forms.ComboBox
    Friend WithEvents iBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents crem As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tab1 As System.Windows.Forms.Panel
    Friend WithEvents RefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents grnNo As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents issDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents issqty As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents stat As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents alrqty As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents loc2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents flat As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents floor As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Rno As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents issRefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
