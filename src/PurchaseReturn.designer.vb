Partial Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents qt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents cnew As System.Windows.Forms.Button
    Friend WithEvents bag As System.Windows.Forms.TextBox
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents totQ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cDELETE As System.Windows.Forms.Button
    Friend WithEvents print As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents totB As System.Windows.Forms.TextBox
    Friend WithEvents SAVE As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cBuy As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pur_gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents delete_item As System.Windows.Forms.Button
    Friend WithEvents bsave_1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents totPeri As System.Windows.Forms.Button
    Friend WithEvents totType As System.Windows.Forms.Button
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents totSeller As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents comm1 As System.Windows.Forms.ComboBox
    Friend WithEvents cAdd As System.Windows.Forms.TextBox
    Friend WithEvents amt As System.Windows.Forms.TextBox
    Friend WithEvents rat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents net As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents less As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents vno As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents rd33 As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.purQt = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.alrqty = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.purdat = New System.Windows.Forms.DateTimePicker()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.stat = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.crem = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ctim = New System.Windows.Forms.TextBox()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.RefNo = New System.Windows.Forms.ComboBox()
        Me.print = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.invDat = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.po_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.tcsAmt = New System.Windows.Forms.TextBox()
        Me.GTOT = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tcsRat = New System.Windows.Forms.TextBox()
        Me.viewPO = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.po_no = New System.Windows.Forms.ComboBox()
        Me.post_gb = New System.Windows.Forms.GroupBox()
        Me.saveDocu = New System.Windows.Forms.Button()
        Me.cnew = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.checkPost = New System.Windows.Forms.Button()
        Me.yetQ = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.delePost = New System.Windows.Forms.Button()
        Me.sit = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.posQ = New System.Windows.Forms.TextBox()
        Me.showPost = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.comm2 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.savePost = New System.Windows.Forms.Button()
        Me.invDetail = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.saveMaster = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cDELETE = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.comm1 = New System.Windows.Forms.ComboBox()
        Me.totType = New System.Windows.Forms.Button()
        Me.totPeri = New System.Windows.Forms.Button()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.totSeller = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.updat = New System.Windows.Forms.Button()
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.pur_gb1 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmnts = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.grnNo = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.uni = New System.Windows.Forms.ComboBox()
        Me.ttax = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.IGSTamt = New System.Windows.Forms.TextBox()
        Me.IGSTrat = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CGSTamt = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SGSTamt = New System.Windows.Forms.TextBox()
        Me.CGSTrat = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.SGSTrat = New System.Windows.Forms.TextBox()
        Me.TyNa = New System.Windows.Forms.ComboBox()
        Me.lessRat = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.fAmt = New System.Windows.Forms.TextBox()
        Me.amt = New System.Windows.Forms.TextBox()
        Me.net = New System.Windows.Forms.TextBox()
        Me.rat = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.less = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.comm = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.qt = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.delete_item = New System.Windows.Forms.Button()
        Me.bsave_1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cAdd = New System.Windows.Forms.TextBox()
        Me.rd22 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cBuy = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rd11 = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tno = New System.Windows.Forms.ComboBox()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.other_loca = New System.Windows.Forms.Button()
        Me.ckg = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.bag = New System.Windows.Forms.TextBox()
        Me.OtherLess3 = New System.Windows.Forms.ComboBox()
        Me.OtherLess2 = New System.Windows.Forms.ComboBox()
        Me.OtherLess1 = New System.Windows.Forms.ComboBox()
        Me.OtherAmt3 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.OtherAmt2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.OtherAmt1 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.creaSunCr = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.rd33 = New System.Windows.Forms.RadioButton()
        Me.finalS = New System.Windows.Forms.Button()
        Me.vno = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lna = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.showAll = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SAVE = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.totQ = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.clForm = New System.Windows.Forms.Button()
        Me.new_inv = New System.Windows.Forms.Button()
        Me.totB = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel11.SuspendLayout
        CType(Me.dg2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.post_gb.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.pur_gb1.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel6.SuspendLayout
        CType(Me.dg1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel1.SuspendLayout
        Me.SuspendLayout
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Button9)
        Me.Panel11.Controls.Add(Me.crem)
        Me.Panel11.Controls.Add(Me.Label50)
        Me.Panel11.Controls.Add(Me.ctim)
        Me.Panel11.Controls.Add(Me.co2)
        Me.Panel11.Controls.Add(Me.Label46)
        Me.Panel11.Controls.Add(Me.dg2)
        Me.Panel11.Controls.Add(Me.RefNo)
        Me.Panel11.Controls.Add(Me.print)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.invDat)
        Me.Panel11.Controls.Add(Me.Label40)
        Me.Panel11.Controls.Add(Me.po_Date)
        Me.Panel11.Controls.Add(Me.Label37)
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Controls.Add(Me.tcsAmt)
        Me.Panel11.Controls.Add(Me.GTOT)
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.Label32)
        Me.Panel11.Controls.Add(Me.tcsRat)
        Me.Panel11.Controls.Add(Me.viewPO)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Controls.Add(Me.po_no)
        Me.Panel11.Controls.Add(Me.post_gb)
        Me.Panel11.Controls.Add(Me.invDetail)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.saveMaster)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.cDELETE)
        Me.Panel11.Controls.Add(Me.Panel3)
        Me.Panel11.Controls.Add(Me.updat)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.pur_gb1)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.cAdd)
        Me.Panel11.Controls.Add(Me.rd22)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.cBuy)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.rd11)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.tno)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Location = New System.Drawing.Point(0, 32)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1280, 472)
        Me.Panel11.TabIndex = 1430
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Lime
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button9.Location = New System.Drawing.Point(1148, 10)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 39)
        Me.Button9.TabIndex = 5063
        Me.Button9.Text = "Update IGST"
        Me.Button9.UseVisualStyleBackColor = false
        Me.Button9.Visible = false
        '
        'scan
        '
        '
        'crem
        '
        Me.crem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.crem.Location = New System.Drawing.Point(785, 43)
        Me.crem.Name = "crem"
        Me.crem.Size = New System.Drawing.Size(179, 23)
        Me.crem.TabIndex = 5061
        '
        'Label50
        '
        Me.Label50.AutoSize = true
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label50.Location = New System.Drawing.Point(457, 371)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 16)
        Me.Label50.TabIndex = 5060
        Me.Label50.Text = "Requisition Time:"
        Me.Label50.Visible = false
        '
        'ctim
        '
        Me.ctim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ctim.Location = New System.Drawing.Point(583, 369)
        Me.ctim.Name = "ctim"
        Me.ctim.Size = New System.Drawing.Size(95, 20)
        Me.ctim.TabIndex = 5059
        Me.ctim.Visible = false
        '
        'co2
        '
        Me.co2.AutoSize = true
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(342, 364)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 5058
        Me.co2.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = true
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label46.Location = New System.Drawing.Point(300, 343)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(132, 16)
        Me.Label46.TabIndex = 5057
        Me.Label46.Text = "Returned Item List"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg2
        '
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(438, 340)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(561, 124)
        Me.dg2.TabIndex = 5056
        '
        'RefNo
        '
        Me.RefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RefNo.FormatString = "N0"
        Me.RefNo.FormattingEnabled = true
        Me.RefNo.Location = New System.Drawing.Point(178, 174)
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Size = New System.Drawing.Size(207, 23)
        Me.RefNo.TabIndex = 5054
        '
        'print
        '
        Me.print.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.print.Location = New System.Drawing.Point(1191, 109)
        Me.print.Name = "print"
        Me.print.Size = New System.Drawing.Size(76, 81)
        Me.print.TabIndex = 322
        Me.print.Text = "Print Return"
        Me.print.UseVisualStyleBackColor = false
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label43.Location = New System.Drawing.Point(21, 178)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(152, 15)
        Me.Label43.TabIndex = 5055
        Me.Label43.Text = "PO Requisition. No.&&Date:"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(313, 39)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1412
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = true
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(286, 39)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1411
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = true
        '
        'invDat
        '
        Me.invDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.invDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.invDat.Location = New System.Drawing.Point(565, 160)
        Me.invDat.Name = "invDat"
        Me.invDat.Size = New System.Drawing.Size(95, 20)
        Me.invDat.TabIndex = 5053
        '
        'Label40
        '
        Me.Label40.AutoSize = true
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label40.Location = New System.Drawing.Point(417, 163)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(148, 16)
        Me.Label40.TabIndex = 5052
        Me.Label40.Text = "Challan/Invoice Date :"
        '
        'po_Date
        '
        Me.po_Date.Enabled = false
        Me.po_Date.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.po_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.po_Date.Location = New System.Drawing.Point(565, 76)
        Me.po_Date.Name = "po_Date"
        Me.po_Date.Size = New System.Drawing.Size(101, 22)
        Me.po_Date.TabIndex = 5051
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label37.Location = New System.Drawing.Point(502, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 16)
        Me.Label37.TabIndex = 5050
        Me.Label37.Text = "PO Date"
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label34.Location = New System.Drawing.Point(1005, 340)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(106, 14)
        Me.Label34.TabIndex = 5049
        Me.Label34.Text = "TCS Tax Amount ::"
        '
        'tcsAmt
        '
        Me.tcsAmt.Location = New System.Drawing.Point(1117, 337)
        Me.tcsAmt.Name = "tcsAmt"
        Me.tcsAmt.Size = New System.Drawing.Size(90, 20)
        Me.tcsAmt.TabIndex = 5047
        Me.tcsAmt.Text = "0"
        Me.tcsAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GTOT
        '
        Me.GTOT.Enabled = false
        Me.GTOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GTOT.Location = New System.Drawing.Point(1117, 366)
        Me.GTOT.Name = "GTOT"
        Me.GTOT.Size = New System.Drawing.Size(90, 20)
        Me.GTOT.TabIndex = 5048
        Me.GTOT.Text = "0"
        Me.GTOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label33.Location = New System.Drawing.Point(1019, 369)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(92, 14)
        Me.Label33.TabIndex = 5046
        Me.Label33.Text = "GRAND TOTAL ::"
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label32.Location = New System.Drawing.Point(738, 108)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 16)
        Me.Label32.TabIndex = 5045
        Me.Label32.Text = "TCS Rat ( % )"
        '
        'tcsRat
        '
        Me.tcsRat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tcsRat.Location = New System.Drawing.Point(835, 106)
        Me.tcsRat.Name = "tcsRat"
        Me.tcsRat.Size = New System.Drawing.Size(56, 21)
        Me.tcsRat.TabIndex = 5044
        Me.tcsRat.Text = "0"
        '
        'viewPO
        '
        Me.viewPO.BackColor = System.Drawing.Color.Yellow
        Me.viewPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.viewPO.Location = New System.Drawing.Point(677, 43)
        Me.viewPO.Name = "viewPO"
        Me.viewPO.Size = New System.Drawing.Size(97, 24)
        Me.viewPO.TabIndex = 5043
        Me.viewPO.Text = "View PO No."
        Me.viewPO.UseVisualStyleBackColor = false
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.Location = New System.Drawing.Point(501, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 16)
        Me.Label28.TabIndex = 5042
        Me.Label28.Text = "PO No:"
        '
        'po_no
        '
        Me.po_no.Enabled = false
        Me.po_no.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.po_no.FormatString = "N0"
        Me.po_no.FormattingEnabled = true
        Me.po_no.Location = New System.Drawing.Point(565, 43)
        Me.po_no.Name = "po_no"
        Me.po_no.Size = New System.Drawing.Size(101, 24)
        Me.po_no.TabIndex = 114
        '
        'post_gb
        '
        Me.post_gb.BackColor = System.Drawing.Color.Cyan
        Me.post_gb.Controls.Add(Me.saveDocu)
        Me.post_gb.Controls.Add(Me.cnew)
        Me.post_gb.Controls.Add(Me.Button6)
        Me.post_gb.Controls.Add(Me.checkPost)
        Me.post_gb.Controls.Add(Me.yetQ)
        Me.post_gb.Controls.Add(Me.Label26)
        Me.post_gb.Controls.Add(Me.delePost)
        Me.post_gb.Controls.Add(Me.sit)
        Me.post_gb.Controls.Add(Me.Label3)
        Me.post_gb.Controls.Add(Me.posQ)
        Me.post_gb.Controls.Add(Me.showPost)
        Me.post_gb.Controls.Add(Me.Label35)
        Me.post_gb.Controls.Add(Me.comm2)
        Me.post_gb.Controls.Add(Me.Label24)
        Me.post_gb.Controls.Add(Me.savePost)
        Me.post_gb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.post_gb.Location = New System.Drawing.Point(845, 393)
        Me.post_gb.Name = "post_gb"
        Me.post_gb.Size = New System.Drawing.Size(414, 77)
        Me.post_gb.TabIndex = 5039
        Me.post_gb.TabStop = false
        Me.post_gb.Text = "For Posting"
        Me.post_gb.Visible = false
        '
        'saveDocu
        '
        Me.saveDocu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.saveDocu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.saveDocu.Location = New System.Drawing.Point(544, 55)
        Me.saveDocu.Name = "saveDocu"
        Me.saveDocu.Size = New System.Drawing.Size(125, 108)
        Me.saveDocu.TabIndex = 5040
        Me.saveDocu.Text = "Display/Save Scan Challan"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"JPG files (*.jpg)|*.jpg"
        Me.saveDocu.UseVisualStyleBackColor = false
        Me.saveDocu.Visible = false
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cnew.Location = New System.Drawing.Point(427, 44)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(95, 26)
        Me.cnew.TabIndex = 246
        Me.cnew.Text = "New Receipt"
        Me.cnew.UseVisualStyleBackColor = false
        Me.cnew.Visible = false
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button6.Location = New System.Drawing.Point(633, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 24)
        Me.Button6.TabIndex = 5027
        Me.Button6.Text = "Sum of Selected Trans."
        Me.Button6.UseVisualStyleBackColor = false
        '
        'checkPost
        '
        Me.checkPost.BackColor = System.Drawing.Color.Yellow
        Me.checkPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.checkPost.ForeColor = System.Drawing.Color.Black
        Me.checkPost.Location = New System.Drawing.Point(234, 47)
        Me.checkPost.Name = "checkPost"
        Me.checkPost.Size = New System.Drawing.Size(108, 69)
        Me.checkPost.TabIndex = 5026
        Me.checkPost.Text = "Check, yet not posted of the Purchase"
        Me.checkPost.UseVisualStyleBackColor = false
        '
        'yetQ
        '
        Me.yetQ.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.yetQ.Location = New System.Drawing.Point(104, 44)
        Me.yetQ.Name = "yetQ"
        Me.yetQ.Size = New System.Drawing.Size(111, 22)
        Me.yetQ.TabIndex = 5025
        Me.yetQ.Text = "0"
        Me.yetQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 15)
        Me.Label26.TabIndex = 5024
        Me.Label26.Text = "Yet not Posted"
        '
        'delePost
        '
        Me.delePost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.delePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.delePost.Location = New System.Drawing.Point(105, 137)
        Me.delePost.Name = "delePost"
        Me.delePost.Size = New System.Drawing.Size(87, 38)
        Me.delePost.TabIndex = 5022
        Me.delePost.Text = " Delete Posting"
        Me.delePost.UseVisualStyleBackColor = false
        '
        'sit
        '
        Me.sit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sit.FormatString = "N0"
        Me.sit.FormattingEnabled = true
        Me.sit.Location = New System.Drawing.Point(104, 108)
        Me.sit.Name = "sit"
        Me.sit.Size = New System.Drawing.Size(113, 23)
        Me.sit.TabIndex = 5020
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 5021
        Me.Label3.Text = "To Site"
        '
        'posQ
        '
        Me.posQ.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.posQ.Location = New System.Drawing.Point(104, 76)
        Me.posQ.Name = "posQ"
        Me.posQ.Size = New System.Drawing.Size(111, 22)
        Me.posQ.TabIndex = 304
        Me.posQ.Text = "0"
        Me.posQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'showPost
        '
        Me.showPost.BackColor = System.Drawing.Color.Yellow
        Me.showPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.showPost.ForeColor = System.Drawing.Color.Black
        Me.showPost.Location = New System.Drawing.Point(25, 137)
        Me.showPost.Name = "showPost"
        Me.showPost.Size = New System.Drawing.Size(74, 38)
        Me.showPost.TabIndex = 205
        Me.showPost.Text = "Show"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" Posting"
        Me.showPost.UseVisualStyleBackColor = false
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label35.Location = New System.Drawing.Point(15, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 15)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "Items"
        '
        'comm2
        '
        Me.comm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.comm2.FormattingEnabled = true
        Me.comm2.Location = New System.Drawing.Point(104, 15)
        Me.comm2.Name = "comm2"
        Me.comm2.Size = New System.Drawing.Size(238, 21)
        Me.comm2.TabIndex = 71
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 79)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 15)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Posting Qty"
        '
        'savePost
        '
        Me.savePost.BackColor = System.Drawing.Color.Lime
        Me.savePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.savePost.Location = New System.Drawing.Point(234, 138)
        Me.savePost.Name = "savePost"
        Me.savePost.Size = New System.Drawing.Size(108, 37)
        Me.savePost.TabIndex = 59
        Me.savePost.Text = "Save Posting"
        Me.savePost.UseVisualStyleBackColor = false
        '
        'invDetail
        '
        Me.invDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.invDetail.FormatString = "N0"
        Me.invDetail.FormattingEnabled = true
        Me.invDetail.Location = New System.Drawing.Point(565, 126)
        Me.invDetail.Name = "invDetail"
        Me.invDetail.Size = New System.Drawing.Size(156, 23)
        Me.invDetail.TabIndex = 110
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(431, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 16)
        Me.Label1.TabIndex = 5020
        Me.Label1.Text = "Challan/Invoice No."
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.saveMaster.Location = New System.Drawing.Point(962, 107)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(100, 85)
        Me.saveMaster.TabIndex = 116
        Me.saveMaster.Text = "Save Master"
        Me.saveMaster.UseVisualStyleBackColor = false
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(782, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 16)
        Me.Label10.TabIndex = 1421
        Me.Label10.Text = "Remark:"
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cDELETE.Location = New System.Drawing.Point(1073, 160)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(100, 30)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "Delete"
        Me.cDELETE.UseVisualStyleBackColor = false
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.comm1)
        Me.Panel3.Controls.Add(Me.totType)
        Me.Panel3.Controls.Add(Me.totPeri)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.totSeller)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Location = New System.Drawing.Point(16, 366)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(326, 138)
        Me.Panel3.TabIndex = 2348
        Me.Panel3.Visible = false
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Cyan
        Me.Button7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button7.Location = New System.Drawing.Point(282, 132)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(111, 49)
        Me.Button7.TabIndex = 1425
        Me.Button7.Text = "Print"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Item Summ."
        Me.Button7.UseVisualStyleBackColor = false
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Arial", 9!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(4, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 15)
        Me.Label27.TabIndex = 1424
        Me.Label27.Text = "For Reports:"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Cyan
        Me.Button5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button5.Location = New System.Drawing.Point(8, 86)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 47)
        Me.Button5.TabIndex = 1423
        Me.Button5.Text = "Print"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Vender Based"
        Me.Button5.UseVisualStyleBackColor = false
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(192, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 15)
        Me.Label17.TabIndex = 1421
        Me.Label17.Text = "Item Name : "
        '
        'comm1
        '
        Me.comm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.comm1.FormatString = "N0"
        Me.comm1.FormattingEnabled = true
        Me.comm1.Location = New System.Drawing.Point(195, 47)
        Me.comm1.Name = "comm1"
        Me.comm1.Size = New System.Drawing.Size(198, 24)
        Me.comm1.TabIndex = 1422
        '
        'totType
        '
        Me.totType.BackColor = System.Drawing.Color.Yellow
        Me.totType.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.totType.Location = New System.Drawing.Point(282, 79)
        Me.totType.Name = "totType"
        Me.totType.Size = New System.Drawing.Size(111, 38)
        Me.totType.TabIndex = 432
        Me.totType.Text = "Display "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Item Based"
        Me.totType.UseVisualStyleBackColor = false
        '
        'totPeri
        '
        Me.totPeri.BackColor = System.Drawing.Color.Yellow
        Me.totPeri.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.totPeri.Location = New System.Drawing.Point(111, 139)
        Me.totPeri.Name = "totPeri"
        Me.totPeri.Size = New System.Drawing.Size(95, 42)
        Me.totPeri.TabIndex = 433
        Me.totPeri.Text = "Display "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"All Purchase"
        Me.totPeri.UseVisualStyleBackColor = false
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(86, 58)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(11, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Start Date:"
        '
        'totSeller
        '
        Me.totSeller.BackColor = System.Drawing.Color.Yellow
        Me.totSeller.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.totSeller.Location = New System.Drawing.Point(9, 139)
        Me.totSeller.Name = "totSeller"
        Me.totSeller.Size = New System.Drawing.Size(95, 42)
        Me.totSeller.TabIndex = 431
        Me.totSeller.Text = "Display "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Vender Based"
        Me.totSeller.UseVisualStyleBackColor = false
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(16, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(86, 29)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Cyan
        Me.Button2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button2.Location = New System.Drawing.Point(109, 86)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 47)
        Me.Button2.TabIndex = 1393
        Me.Button2.Text = "Print"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"All Purchase"
        Me.Button2.UseVisualStyleBackColor = false
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.updat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.updat.Location = New System.Drawing.Point(1073, 109)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(100, 32)
        Me.updat.TabIndex = 3013
        Me.updat.Text = "Update"
        Me.updat.UseVisualStyleBackColor = false
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(178, 72)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(95, 20)
        Me.cdat.TabIndex = 102
        '
        'pur_gb1
        '
        Me.pur_gb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.pur_gb1.Controls.Add(Me.Label36)
        Me.pur_gb1.Controls.Add(Me.cmnts)
        Me.pur_gb1.Controls.Add(Me.Label48)
        Me.pur_gb1.Controls.Add(Me.grnNo)
        Me.pur_gb1.Controls.Add(Me.Label42)
        Me.pur_gb1.Controls.Add(Me.Label30)
        Me.pur_gb1.Controls.Add(Me.uni)
        Me.pur_gb1.Controls.Add(Me.ttax)
        Me.pur_gb1.Controls.Add(Me.Panel4)
        Me.pur_gb1.Controls.Add(Me.TyNa)
        Me.pur_gb1.Controls.Add(Me.lessRat)
        Me.pur_gb1.Controls.Add(Me.Label49)
        Me.pur_gb1.Controls.Add(Me.Label47)
        Me.pur_gb1.Controls.Add(Me.fAmt)
        Me.pur_gb1.Controls.Add(Me.amt)
        Me.pur_gb1.Controls.Add(Me.net)
        Me.pur_gb1.Controls.Add(Me.rat)
        Me.pur_gb1.Controls.Add(Me.Label23)
        Me.pur_gb1.Controls.Add(Me.less)
        Me.pur_gb1.Controls.Add(Me.Label14)
        Me.pur_gb1.Controls.Add(Me.comm)
        Me.pur_gb1.Controls.Add(Me.Label38)
        Me.pur_gb1.Controls.Add(Me.Label19)
        Me.pur_gb1.Controls.Add(Me.qt)
        Me.pur_gb1.Controls.Add(Me.Label45)
        Me.pur_gb1.Controls.Add(Me.Label5)
        Me.pur_gb1.Controls.Add(Me.Label6)
        Me.pur_gb1.Controls.Add(Me.delete_item)
        Me.pur_gb1.Controls.Add(Me.bsave_1)
        Me.pur_gb1.Enabled = false
        Me.pur_gb1.Location = New System.Drawing.Point(9, 206)
        Me.pur_gb1.Name = "pur_gb1"
        Me.pur_gb1.Size = New System.Drawing.Size(1262, 128)
        Me.pur_gb1.TabIndex = 1444
        Me.pur_gb1.TabStop = false
        '
        'Label36
        '
        Me.Label36.AutoSize = true
        Me.Label36.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label36.Location = New System.Drawing.Point(997, 102)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(33, 15)
        Me.Label36.TabIndex = 5119
        Me.Label36.Text = "Tax :"
        '
        'cmnts
        '
        Me.cmnts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmnts.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmnts.Location = New System.Drawing.Point(183, 79)
        Me.cmnts.Multiline = true
        Me.cmnts.Name = "cmnts"
        Me.cmnts.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cmnts.Size = New System.Drawing.Size(249, 34)
        Me.cmnts.TabIndex = 6007
        '
        'Label48
        '
        Me.Label48.AutoSize = true
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label48.Location = New System.Drawing.Point(180, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(75, 16)
        Me.Label48.TabIndex = 6008
        Me.Label48.Text = "Comments"
        '
        'grnNo
        '
        Me.grnNo.Enabled = false
        Me.grnNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grnNo.Location = New System.Drawing.Point(7, 91)
        Me.grnNo.Name = "grnNo"
        Me.grnNo.Size = New System.Drawing.Size(145, 22)
        Me.grnNo.TabIndex = 6006
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label42.Location = New System.Drawing.Point(11, 68)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 6005
        Me.Label42.Text = "Item GRN No"
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 15)
        Me.Label30.TabIndex = 6004
        Me.Label30.Text = "Rack / Location:"
        '
        'uni
        '
        Me.uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.uni.FormatString = "N0"
        Me.uni.FormattingEnabled = true
        Me.uni.Location = New System.Drawing.Point(481, 35)
        Me.uni.Name = "uni"
        Me.uni.Size = New System.Drawing.Size(68, 21)
        Me.uni.Sorted = true
        Me.uni.TabIndex = 302
        '
        'ttax
        '
        Me.ttax.BackColor = System.Drawing.Color.White
        Me.ttax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ttax.Location = New System.Drawing.Point(1033, 100)
        Me.ttax.Name = "ttax"
        Me.ttax.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ttax.Size = New System.Drawing.Size(82, 20)
        Me.ttax.TabIndex = 5120
        Me.ttax.Text = "0"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Panel4.Controls.Add(Me.Label51)
        Me.Panel4.Controls.Add(Me.IGSTamt)
        Me.Panel4.Controls.Add(Me.IGSTrat)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.CGSTamt)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.SGSTamt)
        Me.Panel4.Controls.Add(Me.CGSTrat)
        Me.Panel4.Controls.Add(Me.Label62)
        Me.Panel4.Controls.Add(Me.Label63)
        Me.Panel4.Controls.Add(Me.SGSTrat)
        Me.Panel4.Location = New System.Drawing.Point(821, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(170, 114)
        Me.Panel4.TabIndex = 306
        '
        'Label51
        '
        Me.Label51.AutoSize = true
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 89)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 14)
        Me.Label51.TabIndex = 5119
        Me.Label51.Text = "IGST"
        '
        'IGSTamt
        '
        Me.IGSTamt.BackColor = System.Drawing.Color.White
        Me.IGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.IGSTamt.Location = New System.Drawing.Point(99, 87)
        Me.IGSTamt.Name = "IGSTamt"
        Me.IGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.IGSTamt.TabIndex = 5118
        Me.IGSTamt.Text = "0"
        '
        'IGSTrat
        '
        Me.IGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.IGSTrat.Location = New System.Drawing.Point(48, 87)
        Me.IGSTrat.Name = "IGSTrat"
        Me.IGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.IGSTrat.TabIndex = 5117
        Me.IGSTrat.Text = "0"
        '
        'Label39
        '
        Me.Label39.AutoSize = true
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 14)
        Me.Label39.TabIndex = 5116
        Me.Label39.Text = "SGST"
        '
        'CGSTamt
        '
        Me.CGSTamt.BackColor = System.Drawing.Color.White
        Me.CGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CGSTamt.Location = New System.Drawing.Point(99, 26)
        Me.CGSTamt.Name = "CGSTamt"
        Me.CGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.CGSTamt.TabIndex = 309
        Me.CGSTamt.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = true
        Me.Label41.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label41.Location = New System.Drawing.Point(41, 5)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 15)
        Me.Label41.TabIndex = 5114
        Me.Label41.Text = "Rate in %"
        '
        'SGSTamt
        '
        Me.SGSTamt.BackColor = System.Drawing.Color.White
        Me.SGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SGSTamt.Location = New System.Drawing.Point(99, 58)
        Me.SGSTamt.Name = "SGSTamt"
        Me.SGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTamt.Size = New System.Drawing.Size(66, 20)
        Me.SGSTamt.TabIndex = 310
        Me.SGSTamt.Text = "0"
        '
        'CGSTrat
        '
        Me.CGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CGSTrat.Location = New System.Drawing.Point(48, 24)
        Me.CGSTrat.Name = "CGSTrat"
        Me.CGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTrat.Size = New System.Drawing.Size(41, 20)
        Me.CGSTrat.TabIndex = 306
        Me.CGSTrat.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = true
        Me.Label62.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label62.Location = New System.Drawing.Point(117, 4)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(36, 15)
        Me.Label62.TabIndex = 5115
        Me.Label62.Text = "Amt :"
        '
        'Label63
        '
        Me.Label63.AutoSize = true
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label63.Location = New System.Drawing.Point(6, 26)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 14)
        Me.Label63.TabIndex = 5113
        Me.Label63.Text = "CGST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SGSTrat
        '
        Me.SGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SGSTrat.Location = New System.Drawing.Point(48, 58)
        Me.SGSTrat.Name = "SGSTrat"
        Me.SGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTrat.Size = New System.Drawing.Size(39, 20)
        Me.SGSTrat.TabIndex = 307
        Me.SGSTrat.Text = "0"
        '
        'TyNa
        '
        Me.TyNa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TyNa.FormatString = "N0"
        Me.TyNa.FormattingEnabled = true
        Me.TyNa.Location = New System.Drawing.Point(6, 34)
        Me.TyNa.Name = "TyNa"
        Me.TyNa.Size = New System.Drawing.Size(169, 22)
        Me.TyNa.TabIndex = 302
        '
        'lessRat
        '
        Me.lessRat.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lessRat.Location = New System.Drawing.Point(997, 37)
        Me.lessRat.Name = "lessRat"
        Me.lessRat.Size = New System.Drawing.Size(61, 22)
        Me.lessRat.TabIndex = 310
        Me.lessRat.Text = "0"
        Me.lessRat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = true
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label49.Location = New System.Drawing.Point(1001, 15)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 16)
        Me.Label49.TabIndex = 3022
        Me.Label49.Text = "% Less"
        '
        'Label47
        '
        Me.Label47.AutoSize = true
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label47.Location = New System.Drawing.Point(730, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 16)
        Me.Label47.TabIndex = 3020
        Me.Label47.Text = "Amount"
        '
        'fAmt
        '
        Me.fAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.fAmt.Location = New System.Drawing.Point(1163, 100)
        Me.fAmt.Name = "fAmt"
        Me.fAmt.Size = New System.Drawing.Size(88, 22)
        Me.fAmt.TabIndex = 320
        Me.fAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt
        '
        Me.amt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.amt.Location = New System.Drawing.Point(719, 36)
        Me.amt.Name = "amt"
        Me.amt.Size = New System.Drawing.Size(86, 20)
        Me.amt.TabIndex = 305
        Me.amt.Text = "0"
        Me.amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'net
        '
        Me.net.BackColor = System.Drawing.Color.White
        Me.net.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.net.Location = New System.Drawing.Point(1163, 35)
        Me.net.Name = "net"
        Me.net.Size = New System.Drawing.Size(88, 22)
        Me.net.TabIndex = 312
        Me.net.Text = "0"
        Me.net.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat
        '
        Me.rat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rat.Location = New System.Drawing.Point(639, 36)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(71, 20)
        Me.rat.TabIndex = 304
        Me.rat.Text = "0"
        Me.rat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label23.Location = New System.Drawing.Point(1166, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 16)
        Me.Label23.TabIndex = 1427
        Me.Label23.Text = "Net Amount"
        '
        'less
        '
        Me.less.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.less.Location = New System.Drawing.Point(1072, 36)
        Me.less.Name = "less"
        Me.less.Size = New System.Drawing.Size(70, 22)
        Me.less.TabIndex = 311
        Me.less.Text = "0"
        Me.less.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(629, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 16)
        Me.Label14.TabIndex = 1421
        Me.Label14.Text = "Rate per Unit"
        '
        'comm
        '
        Me.comm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.comm.FormatString = "N0"
        Me.comm.FormattingEnabled = true
        Me.comm.Location = New System.Drawing.Point(181, 34)
        Me.comm.Name = "comm"
        Me.comm.Size = New System.Drawing.Size(294, 22)
        Me.comm.TabIndex = 301
        '
        'Label38
        '
        Me.Label38.AutoSize = true
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label38.Location = New System.Drawing.Point(178, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 15)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Item Name"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(1065, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 16)
        Me.Label19.TabIndex = 1425
        Me.Label19.Text = "Less Amount"
        '
        'qt
        '
        Me.qt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.qt.Location = New System.Drawing.Point(557, 36)
        Me.qt.Name = "qt"
        Me.qt.Size = New System.Drawing.Size(69, 20)
        Me.qt.TabIndex = 303
        Me.qt.Text = "0"
        Me.qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = true
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label45.Location = New System.Drawing.Point(1121, 103)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 16)
        Me.Label45.TabIndex = 3016
        Me.Label45.Text = "Amt :"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(499, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 1417
        Me.Label5.Text = "Unit"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(561, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 16)
        Me.Label6.TabIndex = 1418
        Me.Label6.Text = "Quantity"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.delete_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.delete_item.Location = New System.Drawing.Point(1163, 62)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(90, 30)
        Me.delete_item.TabIndex = 56
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = false
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.bsave_1.Location = New System.Drawing.Point(1052, 62)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(105, 30)
        Me.bsave_1.TabIndex = 313
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = false
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(740, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 15)
        Me.Label15.TabIndex = 1453
        Me.Label15.Text = "Vehicle No."
        '
        'cAdd
        '
        Me.cAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cAdd.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cAdd.Location = New System.Drawing.Point(178, 133)
        Me.cAdd.Multiline = true
        Me.cAdd.Name = "cAdd"
        Me.cAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cAdd.Size = New System.Drawing.Size(225, 35)
        Me.cAdd.TabIndex = 106
        '
        'rd22
        '
        Me.rd22.AutoSize = true
        Me.rd22.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rd22.Location = New System.Drawing.Point(178, 3)
        Me.rd22.Name = "rd22"
        Me.rd22.Size = New System.Drawing.Size(199, 22)
        Me.rd22.TabIndex = 2385
        Me.rd22.Text = "Direct Purchase (Cash)"
        Me.rd22.UseVisualStyleBackColor = true
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(109, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 1441
        Me.Label8.Text = "Address :"
        '
        'cBuy
        '
        Me.cBuy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cBuy.FormatString = "N0"
        Me.cBuy.FormattingEnabled = true
        Me.cBuy.Location = New System.Drawing.Point(178, 105)
        Me.cBuy.Name = "cBuy"
        Me.cBuy.Size = New System.Drawing.Size(225, 22)
        Me.cBuy.TabIndex = 104
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(68, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 16)
        Me.Label9.TabIndex = 1440
        Me.Label9.Text = "Supplier Name :"
        '
        'rd11
        '
        Me.rd11.AutoSize = true
        Me.rd11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rd11.Location = New System.Drawing.Point(408, 3)
        Me.rd11.Name = "rd11"
        Me.rd11.Size = New System.Drawing.Size(210, 22)
        Me.rd11.TabIndex = 2369
        Me.rd11.Text = "PO based Goods Receive"
        Me.rd11.UseVisualStyleBackColor = true
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(67, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 16)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Return Date :"
        '
        'tno
        '
        Me.tno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = true
        Me.tno.Location = New System.Drawing.Point(817, 140)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(140, 23)
        Me.tno.TabIndex = 108
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = true
        Me.cNo.Location = New System.Drawing.Point(178, 38)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(97, 24)
        Me.cNo.TabIndex = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.Location = New System.Drawing.Point(81, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(92, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Purchase No:"
        '
        'other_loca
        '
        Me.other_loca.BackColor = System.Drawing.Color.Yellow
        Me.other_loca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.other_loca.ForeColor = System.Drawing.Color.Black
        Me.other_loca.Location = New System.Drawing.Point(213, 694)
        Me.other_loca.Name = "other_loca"
        Me.other_loca.Size = New System.Drawing.Size(95, 33)
        Me.other_loca.TabIndex = 6005
        Me.other_loca.Text = "Other Location"
        Me.other_loca.UseVisualStyleBackColor = false
        Me.other_loca.Visible = false
        '
        'ckg
        '
        Me.ckg.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ckg.Location = New System.Drawing.Point(670, 702)
        Me.ckg.Name = "ckg"
        Me.ckg.Size = New System.Drawing.Size(71, 22)
        Me.ckg.TabIndex = 302
        Me.ckg.Text = "0"
        Me.ckg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ckg.Visible = false
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button4.Location = New System.Drawing.Point(320, 701)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(156, 26)
        Me.Button4.TabIndex = 2384
        Me.Button4.Text = "New Item && Location"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button4.UseVisualStyleBackColor = false
        Me.Button4.Visible = false
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.Location = New System.Drawing.Point(667, 683)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 16)
        Me.Label22.TabIndex = 3003
        Me.Label22.Text = "Kg. per Bag"
        Me.Label22.Visible = false
        '
        'bag
        '
        Me.bag.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.bag.Location = New System.Drawing.Point(747, 704)
        Me.bag.Name = "bag"
        Me.bag.Size = New System.Drawing.Size(55, 22)
        Me.bag.TabIndex = 301
        Me.bag.Text = "1"
        Me.bag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bag.Visible = false
        Me.bag.WordWrap = false
        '
        'OtherLess3
        '
        Me.OtherLess3.FormattingEnabled = true
        Me.OtherLess3.Location = New System.Drawing.Point(327, 666)
        Me.OtherLess3.Name = "OtherLess3"
        Me.OtherLess3.Size = New System.Drawing.Size(177, 21)
        Me.OtherLess3.TabIndex = 5037
        Me.OtherLess3.Visible = false
        '
        'OtherLess2
        '
        Me.OtherLess2.FormattingEnabled = true
        Me.OtherLess2.Location = New System.Drawing.Point(324, 640)
        Me.OtherLess2.Name = "OtherLess2"
        Me.OtherLess2.Size = New System.Drawing.Size(177, 21)
        Me.OtherLess2.TabIndex = 5036
        Me.OtherLess2.Visible = false
        '
        'OtherLess1
        '
        Me.OtherLess1.FormattingEnabled = true
        Me.OtherLess1.Location = New System.Drawing.Point(327, 616)
        Me.OtherLess1.Name = "OtherLess1"
        Me.OtherLess1.Size = New System.Drawing.Size(175, 21)
        Me.OtherLess1.TabIndex = 5035
        Me.OtherLess1.Visible = false
        '
        'OtherAmt3
        '
        Me.OtherAmt3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OtherAmt3.Location = New System.Drawing.Point(584, 703)
        Me.OtherAmt3.Name = "OtherAmt3"
        Me.OtherAmt3.Size = New System.Drawing.Size(77, 22)
        Me.OtherAmt3.TabIndex = 319
        Me.OtherAmt3.Text = "0"
        Me.OtherAmt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OtherAmt3.Visible = false
        '
        'Label60
        '
        Me.Label60.AutoSize = true
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label60.Location = New System.Drawing.Point(508, 706)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(72, 16)
        Me.Label60.TabIndex = 5034
        Me.Label60.Text = "Amount 3:"
        Me.Label60.Visible = false
        '
        'Label61
        '
        Me.Label61.AutoSize = true
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label61.Location = New System.Drawing.Point(210, 668)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 16)
        Me.Label61.TabIndex = 5033
        Me.Label61.Text = "Other Charges 3"
        Me.Label61.Visible = false
        '
        'OtherAmt2
        '
        Me.OtherAmt2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OtherAmt2.Location = New System.Drawing.Point(584, 660)
        Me.OtherAmt2.Name = "OtherAmt2"
        Me.OtherAmt2.Size = New System.Drawing.Size(77, 22)
        Me.OtherAmt2.TabIndex = 317
        Me.OtherAmt2.Text = "0"
        Me.OtherAmt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OtherAmt2.Visible = false
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(507, 663)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 16)
        Me.Label18.TabIndex = 5030
        Me.Label18.Text = "Amount 2:"
        Me.Label18.Visible = false
        '
        'Label59
        '
        Me.Label59.AutoSize = true
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label59.Location = New System.Drawing.Point(209, 643)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 16)
        Me.Label59.TabIndex = 5029
        Me.Label59.Text = "Other Charges 2"
        Me.Label59.Visible = false
        '
        'OtherAmt1
        '
        Me.OtherAmt1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OtherAmt1.Location = New System.Drawing.Point(584, 625)
        Me.OtherAmt1.Name = "OtherAmt1"
        Me.OtherAmt1.Size = New System.Drawing.Size(77, 22)
        Me.OtherAmt1.TabIndex = 315
        Me.OtherAmt1.Text = "0"
        Me.OtherAmt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OtherAmt1.Visible = false
        '
        'Label56
        '
        Me.Label56.AutoSize = true
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label56.Location = New System.Drawing.Point(508, 627)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(72, 16)
        Me.Label56.TabIndex = 5017
        Me.Label56.Text = "Amount 1:"
        Me.Label56.Visible = false
        '
        'creaSunCr
        '
        Me.creaSunCr.BackColor = System.Drawing.Color.Cyan
        Me.creaSunCr.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.creaSunCr.Location = New System.Drawing.Point(871, 555)
        Me.creaSunCr.Name = "creaSunCr"
        Me.creaSunCr.Size = New System.Drawing.Size(89, 48)
        Me.creaSunCr.TabIndex = 2380
        Me.creaSunCr.Text = "Create Seller Ledger"
        Me.creaSunCr.UseVisualStyleBackColor = false
        Me.creaSunCr.Visible = false
        '
        'Label57
        '
        Me.Label57.AutoSize = true
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label57.Location = New System.Drawing.Point(210, 618)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 16)
        Me.Label57.TabIndex = 5016
        Me.Label57.Text = "Other Charges 1"
        Me.Label57.Visible = false
        '
        'rd33
        '
        Me.rd33.AutoSize = true
        Me.rd33.Checked = true
        Me.rd33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rd33.Location = New System.Drawing.Point(89, 704)
        Me.rd33.Name = "rd33"
        Me.rd33.Size = New System.Drawing.Size(63, 19)
        Me.rd33.TabIndex = 2371
        Me.rd33.TabStop = true
        Me.rd33.Text = "Credit"
        Me.rd33.UseVisualStyleBackColor = true
        Me.rd33.Visible = false
        '
        'finalS
        '
        Me.finalS.BackColor = System.Drawing.Color.Lime
        Me.finalS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.finalS.Location = New System.Drawing.Point(693, 584)
        Me.finalS.Name = "finalS"
        Me.finalS.Size = New System.Drawing.Size(76, 46)
        Me.finalS.TabIndex = 321
        Me.finalS.Text = "Finalize "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Memo"
        Me.finalS.UseVisualStyleBackColor = false
        Me.finalS.Visible = false
        '
        'vno
        '
        Me.vno.FormattingEnabled = true
        Me.vno.Location = New System.Drawing.Point(135, 621)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(61, 21)
        Me.vno.TabIndex = 1773
        Me.vno.Text = "0"
        Me.vno.Visible = false
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(33, 605)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 16)
        Me.Label25.TabIndex = 1774
        Me.Label25.Text = "Voucher No."
        Me.Label25.Visible = false
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.Location = New System.Drawing.Point(44, 656)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 15)
        Me.Label29.TabIndex = 2375
        Me.Label29.Text = "From  Ledgers :"
        Me.Label29.Visible = false
        '
        'lna
        '
        Me.lna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lna.FormatString = "N0"
        Me.lna.FormattingEnabled = true
        Me.lna.Location = New System.Drawing.Point(150, 653)
        Me.lna.Name = "lna"
        Me.lna.Size = New System.Drawing.Size(48, 23)
        Me.lna.TabIndex = 2376
        Me.lna.Visible = false
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox1.Location = New System.Drawing.Point(700, 627)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox1.Size = New System.Drawing.Size(66, 20)
        Me.TextBox1.TabIndex = 5120
        Me.TextBox1.Text = "0"
        Me.TextBox1.Visible = false
        '
        'Label44
        '
        Me.Label44.AutoSize = true
        Me.Label44.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label44.Location = New System.Drawing.Point(582, 589)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 15)
        Me.Label44.TabIndex = 5119
        Me.Label44.Text = "Total Tax="
        Me.Label44.Visible = false
        '
        'showAll
        '
        Me.showAll.BackColor = System.Drawing.Color.Cyan
        Me.showAll.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.showAll.Location = New System.Drawing.Point(989, 594)
        Me.showAll.Name = "showAll"
        Me.showAll.Size = New System.Drawing.Size(131, 26)
        Me.showAll.TabIndex = 2374
        Me.showAll.Text = "Show ALL Ledgers"
        Me.showAll.UseVisualStyleBackColor = false
        Me.showAll.Visible = false
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1009, 676)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 23)
        Me.Button3.TabIndex = 2381
        Me.Button3.Text = "Check Ledger"
        Me.Button3.UseVisualStyleBackColor = true
        Me.Button3.Visible = false
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Cyan
        Me.Button1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button1.Location = New System.Drawing.Point(1009, 636)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 26)
        Me.Button1.TabIndex = 2379
        Me.Button1.Text = "Load Ledgers"
        Me.Button1.UseVisualStyleBackColor = false
        Me.Button1.Visible = false
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.Panel6.Controls.Add(Me.SAVE)
        Me.Panel6.Location = New System.Drawing.Point(782, 613)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(183, 89)
        Me.Panel6.TabIndex = 1431
        Me.Panel6.Visible = false
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.SAVE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SAVE.Location = New System.Drawing.Point(8, 17)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(88, 59)
        Me.SAVE.TabIndex = 109
        Me.SAVE.Text = "Save Memo"
        Me.SAVE.UseVisualStyleBackColor = false
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(821, 511)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 23)
        Me.exp_excel.TabIndex = 1436
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = false
        Me.exp_excel.UseWaitCursor = true
        Me.exp_excel.Visible = false
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(6, 540)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1122, 192)
        Me.dg1.TabIndex = 1432
        '
        'totQ
        '
        Me.totQ.Enabled = false
        Me.totQ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.totQ.Location = New System.Drawing.Point(1135, 657)
        Me.totQ.Name = "totQ"
        Me.totQ.Size = New System.Drawing.Size(89, 22)
        Me.totQ.TabIndex = 1442
        Me.totQ.Text = "0"
        Me.totQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 516)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 16)
        Me.Label4.TabIndex = 1433
        Me.Label4.Text = "GRN Item List"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'co
        '
        Me.co.AutoSize = true
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(549, 516)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1435
        Me.co.Text = "count"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(1134, 638)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 16)
        Me.Label11.TabIndex = 1440
        Me.Label11.Text = "Quantity="
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(1134, 691)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 16)
        Me.Label12.TabIndex = 1439
        Me.Label12.Text = "Amount="
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(1134, 604)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 1438
        Me.Label13.Text = "TOTAL :"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = true
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.clForm)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1280, 30)
        Me.Panel1.TabIndex = 1429
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(8, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(219, 18)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Purchase Return"
        '
        'clForm
        '
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.clForm.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.clForm.Location = New System.Drawing.Point(1087, 4)
        Me.clForm.Margin = New System.Windows.Forms.Padding(4)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(82, 20)
        Me.clForm.TabIndex = 1311
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = false
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.new_inv.Location = New System.Drawing.Point(997, 4)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(83, 21)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = false
        '
        'totB
        '
        Me.totB.Enabled = false
        Me.totB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.totB.Location = New System.Drawing.Point(1134, 710)
        Me.totB.Name = "totB"
        Me.totB.Size = New System.Drawing.Size(87, 22)
        Me.totB.TabIndex = 1437
        Me.totB.Text = "0"
        Me.totB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Arial", 9!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(212, 516)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(271, 15)
        Me.Label7.TabIndex = 1445
        Me.Label7.Text = "To Return Entry Double Click on Any Cell of Row"
        Me.Label7.UseWaitCursor = true
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dgSum.Location = New System.Drawing.Point(955, 511)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 1446
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = false
        Me.dgSum.Visible = false
        '
        'od1
        '
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Lime
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button8.Location = New System.Drawing.Point(340, 34)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(150, 24)
        Me.Button8.TabIndex = 5064
        Me.Button8.Text = "Purchases with Return"
        Me.Button8.UseVisualStyleBackColor = false
        '
        'Label52
        '
        Me.Label52.AutoSize = true
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label52.Location = New System.Drawing.Point(282, 76)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Purchase Date :"
        '
        'purdat
        '
        Me.purdat.Enabled = false
        Me.purdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.purdat.Location = New System.Drawing.Point(377, 72)
        Me.purdat.Name = "purdat"
        Me.purdat.Size = New System.Drawing.Size(95, 20)
        Me.purdat.TabIndex = 5065
        '
        'Label53
        '
        Me.Label53.AutoSize = true
        Me.Label53.Location = New System.Drawing.Point(540, 62)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Purchased Qty"
        '
        'purQt
        '
        Me.purQt.Enabled = false
        Me.purQt.Location = New System.Drawing.Point(557, 78)
        Me.purQt.Name = "purQt"
        Me.purQt.Size = New System.Drawing.Size(69, 20)
        Me.purQt.TabIndex = 5066
        Me.purQt.Text = "0"
        Me.purQt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = true
        Me.Label54.Location = New System.Drawing.Point(640, 62)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Already Returned"
        '
        'alrqty
        '
        Me.alrqty.Enabled = false
        Me.alrqty.Location = New System.Drawing.Point(650, 78)
        Me.alrqty.Name = "alrqty"
        Me.alrqty.Size = New System.Drawing.Size(69, 20)
        Me.alrqty.TabIndex = 5067
        Me.alrqty.Text = "0"
        Me.alrqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'stat
        '
        Me.stat.AutoSize = true
        Me.stat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stat.Location = New System.Drawing.Point(400, 8)
        Me.stat.Name = "stat"
        Me.stat.Text = ""
        Me.Panel11.Controls.Add(Me.Button8)
        Me.Panel11.Controls.Add(Me.Label52)
        Me.Panel11.Controls.Add(Me.purdat)
        Me.pur_gb1.Controls.Add(Me.Label53)
        Me.pur_gb1.Controls.Add(Me.purQt)
        Me.pur_gb1.Controls.Add(Me.Label54)
        Me.pur_gb1.Controls.Add(Me.alrqty)
        Me.Panel1.Controls.Add(Me.stat)
        '
        'PurchaseReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 765)
        Me.Controls.Add(Me.other_loca)
        Me.Controls.Add(Me.OtherLess3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.OtherLess2)
        Me.Controls.Add(Me.OtherLess1)
        Me.Controls.Add(Me.OtherAmt3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ckg)
        Me.Controls.Add(Me.rd33)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.creaSunCr)
        Me.Controls.Add(Me.OtherAmt2)
        Me.Controls.Add(Me.finalS)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.bag)
        Me.Controls.Add(Me.OtherAmt1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.totQ)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.vno)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lna)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.showAll)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.totB)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.dg1)
        Me.Name = "PurchaseReturn"
        Me.Text = "Purchase Return"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel11.ResumeLayout(false)
        Me.Panel11.PerformLayout
        CType(Me.dg2,System.ComponentModel.ISupportInitialize).EndInit
        Me.post_gb.ResumeLayout(false)
        Me.post_gb.PerformLayout
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.pur_gb1.ResumeLayout(false)
        Me.pur_gb1.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.Panel6.ResumeLayout(false)
        CType(Me.dg1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub
End Class
