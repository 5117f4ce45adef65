Partial Class Material_PO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Material_PO))
        Me.Button3 = New System.Windows.Forms.Button()
        Me.woiAmt = New System.Windows.Forms.TextBox()
        Me.DELETE = New System.Windows.Forms.Button()
        Me.SAVE = New System.Windows.Forms.Button()
        Me.woDelCha = New System.Windows.Forms.ComboBox()
        Me.woiDes = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.woGterm = New System.Windows.Forms.TextBox()
        Me.woiUpri = New System.Windows.Forms.TextBox()
        Me.refres = New System.Windows.Forms.Button()
        Me.sele = New System.Windows.Forms.Button()
        Me.woiRem = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.woiUni = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.woiQty = New System.Windows.Forms.TextBox()
        Me.deleItem = New System.Windows.Forms.Button()
        Me.woiSit = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.woWord = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.woSref = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.woTds = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.woPterm = New System.Windows.Forms.TextBox()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.woBond = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.woDti = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.woInsp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.woSit = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.woGst = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RefNo = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.po_Date = New System.Windows.Forms.DateTimePicker()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.po_no = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bYear = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.woSecDep = New System.Windows.Forms.TextBox()
        Me.woAdd = New System.Windows.Forms.TextBox()
        Me.woVen = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.IGSTrat = New System.Windows.Forms.TextBox()
        Me.CGSTrat = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SGSTrat = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.iBy = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.woTamt = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.excelCon = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.sitebase = New System.Windows.Forms.Button()
        Me.allM = New System.Windows.Forms.Button()
        Me.repo_supl = New System.Windows.Forms.Button()
        Me.Period = New System.Windows.Forms.Button()
        Me.dat2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.poItem = New System.Windows.Forms.ComboBox()
        Me.dat1 = New System.Windows.Forms.DateTimePicker()
        Me.itemBase = New System.Windows.Forms.Button()
        Me.co = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.woQty = New System.Windows.Forms.Label()
        Me.saveDocu = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ttax = New System.Windows.Forms.TextBox()
        Me.tamt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.IGSTamt = New System.Windows.Forms.TextBox()
        Me.SGSTamt = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CGSTamt = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tp2 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.net = New System.Windows.Forms.TextBox()
        Me.dgSum = New System.Windows.Forms.Button()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(664, 336)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 45)
        Me.Button3.TabIndex = 238
        Me.Button3.Text = "UPDATE PO"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'woiAmt
        '
        Me.woiAmt.Location = New System.Drawing.Point(600, 37)
        Me.woiAmt.Name = "woiAmt"
        Me.woiAmt.Size = New System.Drawing.Size(81, 20)
        Me.woiAmt.TabIndex = 505
        Me.woiAmt.Text = "0"
        '
        'DELETE
        '
        Me.DELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DELETE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DELETE.Location = New System.Drawing.Point(803, 336)
        Me.DELETE.Name = "DELETE"
        Me.DELETE.Size = New System.Drawing.Size(104, 45)
        Me.DELETE.TabIndex = 237
        Me.DELETE.Text = "DELETE PO"
        Me.DELETE.UseVisualStyleBackColor = False
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.Lime
        Me.SAVE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAVE.Location = New System.Drawing.Point(536, 336)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(115, 45)
        Me.SAVE.TabIndex = 128
        Me.SAVE.Text = "SAVE PO"
        Me.SAVE.UseVisualStyleBackColor = False
        '
        'woDelCha
        '
        Me.woDelCha.FormattingEnabled = True
        Me.woDelCha.Items.AddRange(New Object() {"INCLUSIVE", "EXTRA"})
        Me.woDelCha.Location = New System.Drawing.Point(441, 119)
        Me.woDelCha.Name = "woDelCha"
        Me.woDelCha.Size = New System.Drawing.Size(180, 23)
        Me.woDelCha.TabIndex = 112
        Me.woDelCha.Text = "EXTRA"
        '
        'woiDes
        '
        Me.woiDes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woiDes.FormattingEnabled = True
        Me.woiDes.Location = New System.Drawing.Point(3, 36)
        Me.woiDes.Name = "woiDes"
        Me.woiDes.Size = New System.Drawing.Size(290, 21)
        Me.woiDes.TabIndex = 500
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(526, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(34, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Rate"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 15)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(96, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "NAME OF ITEM"
        '
        'woGterm
        '
        Me.woGterm.Location = New System.Drawing.Point(8, 209)
        Me.woGterm.Multiline = True
        Me.woGterm.Name = "woGterm"
        Me.woGterm.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.woGterm.Size = New System.Drawing.Size(760, 121)
        Me.woGterm.TabIndex = 126
        Me.woGterm.Text = resources.GetString("woGterm.Text")
        '
        'woiUpri
        '
        Me.woiUpri.Location = New System.Drawing.Point(526, 37)
        Me.woiUpri.Name = "woiUpri"
        Me.woiUpri.Size = New System.Drawing.Size(68, 20)
        Me.woiUpri.TabIndex = 504
        Me.woiUpri.Text = "0"
        '
        'refres
        '
        Me.refres.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.refres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refres.ForeColor = System.Drawing.Color.Black
        Me.refres.Location = New System.Drawing.Point(950, 4)
        Me.refres.Name = "refres"
        Me.refres.Size = New System.Drawing.Size(76, 25)
        Me.refres.TabIndex = 212
        Me.refres.Text = "Refresh"
        Me.refres.UseVisualStyleBackColor = False
        '
        'sele
        '
        Me.sele.BackColor = System.Drawing.Color.Lime
        Me.sele.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sele.Location = New System.Drawing.Point(1195, 20)
        Me.sele.Name = "sele"
        Me.sele.Size = New System.Drawing.Size(65, 37)
        Me.sele.TabIndex = 509
        Me.sele.Text = "Save Item"
        Me.sele.UseVisualStyleBackColor = False
        '
        'woiRem
        '
        Me.woiRem.Location = New System.Drawing.Point(1180, 578)
        Me.woiRem.Multiline = True
        Me.woiRem.Name = "woiRem"
        Me.woiRem.Size = New System.Drawing.Size(88, 37)
        Me.woiRem.TabIndex = 506
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(1177, 552)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 13)
        Me.Label44.TabIndex = 194
        Me.Label44.Text = "Remark"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(597, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Amount(Rs.)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'woiUni
        '
        Me.woiUni.FormattingEnabled = True
        Me.woiUni.Location = New System.Drawing.Point(457, 37)
        Me.woiUni.Name = "woiUni"
        Me.woiUni.Size = New System.Drawing.Size(62, 21)
        Me.woiUni.TabIndex = 503
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(460, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(30, 13)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Unit"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(377, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(54, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Quantity"
        '
        'woiQty
        '
        Me.woiQty.Location = New System.Drawing.Point(374, 38)
        Me.woiQty.Name = "woiQty"
        Me.woiQty.Size = New System.Drawing.Size(77, 20)
        Me.woiQty.TabIndex = 502
        Me.woiQty.Text = "0"
        '
        'deleItem
        '
        Me.deleItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.deleItem.Location = New System.Drawing.Point(1266, 20)
        Me.deleItem.Name = "deleItem"
        Me.deleItem.Size = New System.Drawing.Size(54, 37)
        Me.deleItem.TabIndex = 1222
        Me.deleItem.Text = "Delete Item"
        Me.deleItem.UseVisualStyleBackColor = False
        '
        'woiSit
        '
        Me.woiSit.FormattingEnabled = True
        Me.woiSit.Location = New System.Drawing.Point(350, 605)
        Me.woiSit.Name = "woiSit"
        Me.woiSit.Size = New System.Drawing.Size(108, 21)
        Me.woiSit.TabIndex = 501
        Me.woiSit.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(350, 588)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "To Location"
        Me.Label31.Visible = False
        '
        'woWord
        '
        Me.woWord.AutoSize = True
        Me.woWord.Location = New System.Drawing.Point(119, 654)
        Me.woWord.Name = "woWord"
        Me.woWord.Size = New System.Drawing.Size(59, 13)
        Me.woWord.TabIndex = 225
        Me.woWord.Text = "( woWord )"
        Me.woWord.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 193)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "General Terms:"
        '
        'woSref
        '
        Me.woSref.Location = New System.Drawing.Point(118, 161)
        Me.woSref.Name = "woSref"
        Me.woSref.Size = New System.Drawing.Size(205, 21)
        Me.woSref.TabIndex = 106
        Me.woSref.Text = "Verbal"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(333, 122)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 15)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "Delivery Charges:"
        '
        'woTds
        '
        Me.woTds.Location = New System.Drawing.Point(747, 583)
        Me.woTds.Name = "woTds"
        Me.woTds.Size = New System.Drawing.Size(72, 20)
        Me.woTds.TabIndex = 102
        Me.woTds.Text = "NA"
        Me.woTds.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(707, 584)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 15)
        Me.Label24.TabIndex = 101
        Me.Label24.Text = "TDS:"
        Me.Label24.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(707, 113)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 15)
        Me.Label22.TabIndex = 99
        Me.Label22.Text = "GST:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 163)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(81, 15)
        Me.Label23.TabIndex = 98
        Me.Label23.Text = "Supplier Ref.:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(672, 171)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 15)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "Inspection :"
        '
        'woPterm
        '
        Me.woPterm.Location = New System.Drawing.Point(440, 75)
        Me.woPterm.Multiline = True
        Me.woPterm.Name = "woPterm"
        Me.woPterm.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.woPterm.Size = New System.Drawing.Size(181, 34)
        Me.woPterm.TabIndex = 110
        Me.woPterm.Text = "Standard"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(13, 530)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1141, 213)
        Me.dg1.TabIndex = 232
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(338, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 15)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Payment Terms:"
        '
        'woBond
        '
        Me.woBond.Location = New System.Drawing.Point(440, 155)
        Me.woBond.Multiline = True
        Me.woBond.Name = "woBond"
        Me.woBond.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.woBond.Size = New System.Drawing.Size(181, 35)
        Me.woBond.TabIndex = 114
        Me.woBond.Text = "NA"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 15)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "Address:"
        '
        'woDti
        '
        Me.woDti.Location = New System.Drawing.Point(118, 121)
        Me.woDti.Multiline = True
        Me.woDti.Name = "woDti"
        Me.woDti.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.woDti.Size = New System.Drawing.Size(205, 30)
        Me.woDti.TabIndex = 104
        Me.woDti.Text = "Within 3-5 Days"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.woInsp)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.woSit)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.woGst)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.DELETE)
        Me.GroupBox1.Controls.Add(Me.SAVE)
        Me.GroupBox1.Controls.Add(Me.woDelCha)
        Me.GroupBox1.Controls.Add(Me.woGterm)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.woSref)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.woPterm)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.woBond)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.woDti)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.woSecDep)
        Me.GroupBox1.Controls.Add(Me.woAdd)
        Me.GroupBox1.Controls.Add(Me.woVen)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(940, 390)
        Me.GroupBox1.TabIndex = 226
        Me.GroupBox1.TabStop = False
        '
        'woInsp
        '
        Me.woInsp.Location = New System.Drawing.Point(758, 170)
        Me.woInsp.Name = "woInsp"
        Me.woInsp.Size = New System.Drawing.Size(149, 21)
        Me.woInsp.TabIndex = 124
        Me.woInsp.Text = "NA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(337, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 30)
        Me.Label5.TabIndex = 5024
        Me.Label5.Text = "Bank Guarantee/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Indemnity Bond"
        '
        'woSit
        '
        Me.woSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woSit.FormatString = "N0"
        Me.woSit.FormattingEnabled = True
        Me.woSit.Location = New System.Drawing.Point(758, 78)
        Me.woSit.Name = "woSit"
        Me.woSit.Size = New System.Drawing.Size(149, 23)
        Me.woSit.TabIndex = 116
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(635, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 15)
        Me.Label2.TabIndex = 5023
        Me.Label2.Text = "Delivery Location"
        '
        'woGst
        '
        Me.woGst.FormattingEnabled = True
        Me.woGst.Items.AddRange(New Object() {"INCLUSIVE", "EXTRA"})
        Me.woGst.Location = New System.Drawing.Point(758, 110)
        Me.woGst.Name = "woGst"
        Me.woGst.Size = New System.Drawing.Size(149, 23)
        Me.woGst.TabIndex = 118
        Me.woGst.Text = "INCLUSIVE"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RefNo)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.po_Date)
        Me.Panel1.Controls.Add(Me.upMemo)
        Me.Panel1.Controls.Add(Me.downMemo)
        Me.Panel1.Controls.Add(Me.po_no)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.bYear)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(341, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(593, 61)
        Me.Panel1.TabIndex = 239
        '
        'RefNo
        '
        Me.RefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNo.FormatString = "N0"
        Me.RefNo.FormattingEnabled = True
        Me.RefNo.Location = New System.Drawing.Point(416, 26)
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Size = New System.Drawing.Size(149, 23)
        Me.RefNo.TabIndex = 5024
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(416, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 20)
        Me.Label17.TabIndex = 5025
        Me.Label17.Text = "Ref. No.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(115, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 3006
        Me.Label1.Text = "PO No:"
        '
        'po_Date
        '
        Me.po_Date.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.po_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.po_Date.Location = New System.Drawing.Point(280, 26)
        Me.po_Date.Name = "po_Date"
        Me.po_Date.Size = New System.Drawing.Size(117, 26)
        Me.po_Date.TabIndex = 3005
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(226, 30)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(28, 23)
        Me.upMemo.TabIndex = 3002
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(194, 30)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(26, 23)
        Me.downMemo.TabIndex = 3001
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'po_no
        '
        Me.po_no.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.po_no.FormatString = "N0"
        Me.po_no.FormattingEnabled = True
        Me.po_no.Location = New System.Drawing.Point(104, 29)
        Me.po_no.Name = "po_no"
        Me.po_no.Size = New System.Drawing.Size(81, 24)
        Me.po_no.TabIndex = 3003
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(6, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 50)
        Me.Button5.TabIndex = 236
        Me.Button5.Text = "New  PO"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(296, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "PO Date"
        '
        'bYear
        '
        Me.bYear.DisplayMember = "0"
        Me.bYear.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bYear.FormattingEnabled = True
        Me.bYear.Items.AddRange(New Object() {"1314", "1415", "1516"})
        Me.bYear.Location = New System.Drawing.Point(4, 26)
        Me.bYear.Name = "bYear"
        Me.bYear.Size = New System.Drawing.Size(80, 20)
        Me.bYear.TabIndex = 22
        Me.bYear.Text = "2015"
        Me.bYear.ValueMember = "1"
        Me.bYear.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Business Year :-"
        Me.Label11.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 15)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Delivery Schedule"
        '
        'woSecDep
        '
        Me.woSecDep.Location = New System.Drawing.Point(758, 140)
        Me.woSecDep.Name = "woSecDep"
        Me.woSecDep.Size = New System.Drawing.Size(149, 21)
        Me.woSecDep.TabIndex = 120
        Me.woSecDep.Text = "NA"
        '
        'woAdd
        '
        Me.woAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woAdd.Location = New System.Drawing.Point(62, 57)
        Me.woAdd.Multiline = True
        Me.woAdd.Name = "woAdd"
        Me.woAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.woAdd.Size = New System.Drawing.Size(261, 58)
        Me.woAdd.TabIndex = 102
        '
        'woVen
        '
        Me.woVen.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woVen.FormattingEnabled = True
        Me.woVen.Location = New System.Drawing.Point(62, 28)
        Me.woVen.Name = "woVen"
        Me.woVen.Size = New System.Drawing.Size(261, 23)
        Me.woVen.TabIndex = 100
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 16)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "To,"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 15)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "Vendor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(644, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Security Deposit:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(818, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 16)
        Me.Label21.TabIndex = 5123
        Me.Label21.Text = "IGST %"
        '
        'IGSTrat
        '
        Me.IGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTrat.Location = New System.Drawing.Point(820, 37)
        Me.IGSTrat.Name = "IGSTrat"
        Me.IGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTrat.Size = New System.Drawing.Size(52, 20)
        Me.IGSTrat.TabIndex = 508
        Me.IGSTrat.Text = "0"
        '
        'CGSTrat
        '
        Me.CGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTrat.Location = New System.Drawing.Point(693, 37)
        Me.CGSTrat.Name = "CGSTrat"
        Me.CGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTrat.Size = New System.Drawing.Size(53, 20)
        Me.CGSTrat.TabIndex = 506
        Me.CGSTrat.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(756, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 16)
        Me.Label12.TabIndex = 5121
        Me.Label12.Text = "SGST %"
        '
        'SGSTrat
        '
        Me.SGSTrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTrat.Location = New System.Drawing.Point(759, 37)
        Me.SGSTrat.Name = "SGSTrat"
        Me.SGSTrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTrat.Size = New System.Drawing.Size(53, 20)
        Me.SGSTrat.TabIndex = 507
        Me.SGSTrat.Text = "0"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(693, 18)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(57, 16)
        Me.Label63.TabIndex = 5119
        Me.Label63.Text = "CGST %"
        '
        'iBy
        '
        Me.iBy.FormattingEnabled = True
        Me.iBy.Location = New System.Drawing.Point(165, 578)
        Me.iBy.Name = "iBy"
        Me.iBy.Size = New System.Drawing.Size(89, 21)
        Me.iBy.TabIndex = 108
        Me.iBy.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(56, 581)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 15)
        Me.Label13.TabIndex = 5028
        Me.Label13.Text = "PO Initiated By :"
        Me.Label13.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(611, 562)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 223
        Me.Label4.Text = "Total in Rs.:"
        Me.Label4.Visible = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Location = New System.Drawing.Point(1034, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(74, 23)
        Me.Button17.TabIndex = 227
        Me.Button17.Text = "Close"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(294, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(237, 24)
        Me.Label30.TabIndex = 230
        Me.Label30.Text = "Material Purchase Order"
        '
        'woTamt
        '
        Me.woTamt.AutoSize = True
        Me.woTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woTamt.ForeColor = System.Drawing.Color.Black
        Me.woTamt.Location = New System.Drawing.Point(679, 562)
        Me.woTamt.Name = "woTamt"
        Me.woTamt.Size = New System.Drawing.Size(51, 13)
        Me.woTamt.TabIndex = 228
        Me.woTamt.Text = "woTamt"
        Me.woTamt.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(13, 507)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(198, 13)
        Me.Label19.TabIndex = 229
        Me.Label19.Text = " (Double Click on Cell to  Delete.)"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Cyan
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(995, 384)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(153, 27)
        Me.Button6.TabIndex = 242
        Me.Button6.Text = "Print"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'excelCon
        '
        Me.excelCon.BackColor = System.Drawing.Color.Yellow
        Me.excelCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.excelCon.Location = New System.Drawing.Point(1160, 654)
        Me.excelCon.Name = "excelCon"
        Me.excelCon.Size = New System.Drawing.Size(108, 27)
        Me.excelCon.TabIndex = 243
        Me.excelCon.Text = "Export to Excel"
        Me.excelCon.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.sitebase)
        Me.GroupBox4.Controls.Add(Me.allM)
        Me.GroupBox4.Controls.Add(Me.repo_supl)
        Me.GroupBox4.Controls.Add(Me.Period)
        Me.GroupBox4.Controls.Add(Me.dat2)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.poItem)
        Me.GroupBox4.Controls.Add(Me.dat1)
        Me.GroupBox4.Controls.Add(Me.itemBase)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(950, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(204, 272)
        Me.GroupBox4.TabIndex = 245
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Report"
        Me.GroupBox4.Visible = False
        '
        'sitebase
        '
        Me.sitebase.BackColor = System.Drawing.Color.Yellow
        Me.sitebase.Location = New System.Drawing.Point(49, 224)
        Me.sitebase.Name = "sitebase"
        Me.sitebase.Size = New System.Drawing.Size(154, 29)
        Me.sitebase.TabIndex = 223
        Me.sitebase.Text = "PO for a Site"
        Me.sitebase.UseVisualStyleBackColor = False
        '
        'allM
        '
        Me.allM.BackColor = System.Drawing.Color.Yellow
        Me.allM.Location = New System.Drawing.Point(13, 21)
        Me.allM.Name = "allM"
        Me.allM.Size = New System.Drawing.Size(157, 28)
        Me.allM.TabIndex = 222
        Me.allM.Text = "All  PO "
        Me.allM.UseVisualStyleBackColor = False
        '
        'repo_supl
        '
        Me.repo_supl.BackColor = System.Drawing.Color.Yellow
        Me.repo_supl.Location = New System.Drawing.Point(14, 165)
        Me.repo_supl.Name = "repo_supl"
        Me.repo_supl.Size = New System.Drawing.Size(156, 27)
        Me.repo_supl.TabIndex = 211
        Me.repo_supl.Text = "PO of a Vendor"
        Me.repo_supl.UseVisualStyleBackColor = False
        '
        'Period
        '
        Me.Period.BackColor = System.Drawing.Color.Yellow
        Me.Period.Location = New System.Drawing.Point(14, 130)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(157, 29)
        Me.Period.TabIndex = 57
        Me.Period.Text = "Periodic PO"
        Me.Period.UseVisualStyleBackColor = False
        '
        'dat2
        '
        Me.dat2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat2.Location = New System.Drawing.Point(45, 100)
        Me.dat2.Name = "dat2"
        Me.dat2.Size = New System.Drawing.Size(99, 21)
        Me.dat2.TabIndex = 221
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Item Name"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(81, 82)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 16)
        Me.Label39.TabIndex = 219
        Me.Label39.Text = "To"
        '
        'poItem
        '
        Me.poItem.FormattingEnabled = True
        Me.poItem.Location = New System.Drawing.Point(18, 220)
        Me.poItem.Name = "poItem"
        Me.poItem.Size = New System.Drawing.Size(151, 21)
        Me.poItem.TabIndex = 88
        '
        'dat1
        '
        Me.dat1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat1.Location = New System.Drawing.Point(45, 58)
        Me.dat1.Name = "dat1"
        Me.dat1.Size = New System.Drawing.Size(99, 21)
        Me.dat1.TabIndex = 220
        '
        'itemBase
        '
        Me.itemBase.BackColor = System.Drawing.Color.Yellow
        Me.itemBase.Location = New System.Drawing.Point(49, 185)
        Me.itemBase.Name = "itemBase"
        Me.itemBase.Size = New System.Drawing.Size(155, 29)
        Me.itemBase.TabIndex = 56
        Me.itemBase.Text = "PO of an Item"
        Me.itemBase.UseVisualStyleBackColor = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Black
        Me.co.Location = New System.Drawing.Point(329, 509)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 247
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(245, 509)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 246
        Me.Label40.Text = "No. of Items:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(397, 562)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 250
        Me.Label29.Text = "Total Quantity.:"
        Me.Label29.Visible = False
        '
        'woQty
        '
        Me.woQty.AutoSize = True
        Me.woQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woQty.ForeColor = System.Drawing.Color.Black
        Me.woQty.Location = New System.Drawing.Point(482, 562)
        Me.woQty.Name = "woQty"
        Me.woQty.Size = New System.Drawing.Size(42, 13)
        Me.woQty.TabIndex = 251
        Me.woQty.Text = "woQty"
        Me.woQty.Visible = False
        '
        'saveDocu
        '
        Me.saveDocu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.saveDocu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveDocu.Location = New System.Drawing.Point(626, 625)
        Me.saveDocu.Name = "saveDocu"
        Me.saveDocu.Size = New System.Drawing.Size(204, 42)
        Me.saveDocu.TabIndex = 5042
        Me.saveDocu.Text = "Display/Save Scan PO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "JPG files (*.jpg)|*.jpg"
        Me.saveDocu.UseVisualStyleBackColor = False
        Me.saveDocu.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(812, 506)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 15)
        Me.Label36.TabIndex = 5119
        Me.Label36.Text = "Total Tax="
        '
        'ttax
        '
        Me.ttax.BackColor = System.Drawing.Color.White
        Me.ttax.Enabled = False
        Me.ttax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttax.Location = New System.Drawing.Point(881, 502)
        Me.ttax.Name = "ttax"
        Me.ttax.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ttax.Size = New System.Drawing.Size(89, 20)
        Me.ttax.TabIndex = 311
        Me.ttax.Text = "0"
        '
        'tamt
        '
        Me.tamt.Enabled = False
        Me.tamt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tamt.Location = New System.Drawing.Point(1046, 502)
        Me.tamt.Name = "tamt"
        Me.tamt.Size = New System.Drawing.Size(108, 22)
        Me.tamt.TabIndex = 5120
        Me.tamt.Text = "0"
        Me.tamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(982, 507)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 15)
        Me.Label18.TabIndex = 5122
        Me.Label18.Text = "Amount="
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1024, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 16)
        Me.Label25.TabIndex = 5129
        Me.Label25.Text = "IGST Amt"
        '
        'IGSTamt
        '
        Me.IGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGSTamt.Location = New System.Drawing.Point(1024, 37)
        Me.IGSTamt.Name = "IGSTamt"
        Me.IGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IGSTamt.Size = New System.Drawing.Size(68, 20)
        Me.IGSTamt.TabIndex = 5128
        Me.IGSTamt.Text = "0"
        '
        'SGSTamt
        '
        Me.SGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SGSTamt.Location = New System.Drawing.Point(950, 37)
        Me.SGSTamt.Name = "SGSTamt"
        Me.SGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SGSTamt.Size = New System.Drawing.Size(68, 20)
        Me.SGSTamt.TabIndex = 5125
        Me.SGSTamt.Text = "0"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(951, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 16)
        Me.Label27.TabIndex = 5127
        Me.Label27.Text = "SGST Amt"
        '
        'CGSTamt
        '
        Me.CGSTamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CGSTamt.Location = New System.Drawing.Point(876, 37)
        Me.CGSTamt.Name = "CGSTamt"
        Me.CGSTamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CGSTamt.Size = New System.Drawing.Size(70, 20)
        Me.CGSTamt.TabIndex = 5124
        Me.CGSTamt.Text = "0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(876, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 16)
        Me.Label32.TabIndex = 5126
        Me.Label32.Text = "CGST Amt"
        '
        'tp2
        '
        Me.tp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp2.Controls.Add(Me.Button7)
        Me.tp2.Controls.Add(Me.Button2)
        Me.tp2.Controls.Add(Me.Label33)
        Me.tp2.Controls.Add(Me.net)
        Me.tp2.Controls.Add(Me.Label50)
        Me.tp2.Controls.Add(Me.woiDes)
        Me.tp2.Controls.Add(Me.SGSTrat)
        Me.tp2.Controls.Add(Me.deleItem)
        Me.tp2.Controls.Add(Me.sele)
        Me.tp2.Controls.Add(Me.Label12)
        Me.tp2.Controls.Add(Me.Label25)
        Me.tp2.Controls.Add(Me.CGSTrat)
        Me.tp2.Controls.Add(Me.Label28)
        Me.tp2.Controls.Add(Me.IGSTamt)
        Me.tp2.Controls.Add(Me.woiAmt)
        Me.tp2.Controls.Add(Me.SGSTamt)
        Me.tp2.Controls.Add(Me.Label63)
        Me.tp2.Controls.Add(Me.Label27)
        Me.tp2.Controls.Add(Me.Label48)
        Me.tp2.Controls.Add(Me.CGSTamt)
        Me.tp2.Controls.Add(Me.Label32)
        Me.tp2.Controls.Add(Me.woiUpri)
        Me.tp2.Controls.Add(Me.Label21)
        Me.tp2.Controls.Add(Me.Label52)
        Me.tp2.Controls.Add(Me.IGSTrat)
        Me.tp2.Controls.Add(Me.woiUni)
        Me.tp2.Controls.Add(Me.Label51)
        Me.tp2.Controls.Add(Me.woiQty)
        Me.tp2.Location = New System.Drawing.Point(4, 431)
        Me.tp2.Name = "tp2"
        Me.tp2.Size = New System.Drawing.Size(1364, 68)
        Me.tp2.TabIndex = 5130
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(238, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 25)
        Me.Button7.TabIndex = 6034
        Me.Button7.Text = "Reset"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(299, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 42)
        Me.Button2.TabIndex = 6033
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(1102, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 13)
        Me.Label33.TabIndex = 5130
        Me.Label33.Text = "Net Amount"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'net
        '
        Me.net.Location = New System.Drawing.Point(1105, 37)
        Me.net.Name = "net"
        Me.net.Size = New System.Drawing.Size(81, 20)
        Me.net.TabIndex = 5131
        Me.net.Text = "0"
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(1160, 704)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(108, 39)
        Me.dgSum.TabIndex = 5131
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'Material_PO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 749)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.woQty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.woTamt)
        Me.Controls.Add(Me.tp2)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.woiRem)
        Me.Controls.Add(Me.woiSit)
        Me.Controls.Add(Me.iBy)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.tamt)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.saveDocu)
        Me.Controls.Add(Me.woTds)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ttax)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.refres)
        Me.Controls.Add(Me.excelCon)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.woWord)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Label30)
        Me.Name = "Material_PO"
        Me.Text = "Unique Welvedor Pvt. Ltd."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tp2.ResumeLayout(False)
        Me.tp2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
