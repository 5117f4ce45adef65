<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiteToSiteTransfer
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lift = New System.Windows.Forms.Panel
        Me.RefNo = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.tranRem = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tranUpdate = New System.Windows.Forms.Button
        Me.printItem = New System.Windows.Forms.Button
        Me.save1 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.graU = New System.Windows.Forms.TextBox
        Me.delete1 = New System.Windows.Forms.Button
        Me.graL = New System.Windows.Forms.TextBox
        Me.graF = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.LoadRate = New System.Windows.Forms.Button
        Me.govtGod = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.loc1 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.Label32 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.downMemo = New System.Windows.Forms.Button
        Me.iBy = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Tru1 = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.loc2 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.show1 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label40 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.co = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.loc3 = New System.Windows.Forms.ComboBox
        Me.sitebase = New System.Windows.Forms.Button
        Me.allM = New System.Windows.Forms.Button
        Me.Period = New System.Windows.Forms.Button
        Me.dat2 = New System.Windows.Forms.DateTimePicker
        Me.Label39 = New System.Windows.Forms.Label
        Me.dat1 = New System.Windows.Forms.DateTimePicker
        Me.itemBase = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.poItem = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.woQty = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.uni1 = New System.Windows.Forms.TextBox
        Me.qty1 = New System.Windows.Forms.TextBox
        Me.cnam1 = New System.Windows.Forms.ComboBox
        Me.Rem1 = New System.Windows.Forms.TextBox
        Me.btnsave = New System.Windows.Forms.Button
        Me.dele_item = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.saveDocu = New System.Windows.Forms.Button
        Me.dgSum = New System.Windows.Forms.Button
        Me.tab1 = New System.Windows.Forms.Panel
        Me.grnNo = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.co2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.btnsaveItem = New System.Windows.Forms.Button
        Me.lift.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tab1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lift
        '
        Me.lift.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lift.Controls.Add(Me.RefNo)
        Me.lift.Controls.Add(Me.Label43)
        Me.lift.Controls.Add(Me.tranRem)
        Me.lift.Controls.Add(Me.Label13)
        Me.lift.Controls.Add(Me.tranUpdate)
        Me.lift.Controls.Add(Me.printItem)
        Me.lift.Controls.Add(Me.save1)
        Me.lift.Controls.Add(Me.Label29)
        Me.lift.Controls.Add(Me.Label30)
        Me.lift.Controls.Add(Me.graU)
        Me.lift.Controls.Add(Me.delete1)
        Me.lift.Controls.Add(Me.graL)
        Me.lift.Controls.Add(Me.graF)
        Me.lift.Controls.Add(Me.Label31)
        Me.lift.Controls.Add(Me.LoadRate)
        Me.lift.Controls.Add(Me.govtGod)
        Me.lift.Controls.Add(Me.Label18)
        Me.lift.Controls.Add(Me.loc1)
        Me.lift.Controls.Add(Me.Label26)
        Me.lift.Controls.Add(Me.cNo)
        Me.lift.Controls.Add(Me.cdat)
        Me.lift.Controls.Add(Me.Label32)
        Me.lift.Controls.Add(Me.upMemo)
        Me.lift.Controls.Add(Me.Label20)
        Me.lift.Controls.Add(Me.downMemo)
        Me.lift.Location = New System.Drawing.Point(6, 42)
        Me.lift.Name = "lift"
        Me.lift.Size = New System.Drawing.Size(1165, 135)
        Me.lift.TabIndex = 1627
        '
        'RefNo
        '
        Me.RefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNo.FormatString = "N0"
        Me.RefNo.FormattingEnabled = True
        Me.RefNo.Location = New System.Drawing.Point(190, 49)
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Size = New System.Drawing.Size(160, 23)
        Me.RefNo.TabIndex = 6036
        Me.RefNo.Text = "NA"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(65, 53)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(117, 16)
        Me.Label43.TabIndex = 6037
        Me.Label43.Text = "Transfer Ref. No.:"
        '
        'tranRem
        '
        Me.tranRem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tranRem.Location = New System.Drawing.Point(390, 79)
        Me.tranRem.Multiline = True
        Me.tranRem.Name = "tranRem"
        Me.tranRem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tranRem.Size = New System.Drawing.Size(206, 38)
        Me.tranRem.TabIndex = 6029
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(387, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 16)
        Me.Label13.TabIndex = 3016
        Me.Label13.Text = "Transfer Remark:"
        '
        'tranUpdate
        '
        Me.tranUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tranUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tranUpdate.Location = New System.Drawing.Point(775, 60)
        Me.tranUpdate.Name = "tranUpdate"
        Me.tranUpdate.Size = New System.Drawing.Size(96, 32)
        Me.tranUpdate.TabIndex = 1847
        Me.tranUpdate.Text = "Update"
        Me.tranUpdate.UseVisualStyleBackColor = False
        '
        'printItem
        '
        Me.printItem.BackColor = System.Drawing.Color.Cyan
        Me.printItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printItem.Location = New System.Drawing.Point(898, 18)
        Me.printItem.Name = "printItem"
        Me.printItem.Size = New System.Drawing.Size(98, 73)
        Me.printItem.TabIndex = 3017
        Me.printItem.Text = "Print"
        Me.printItem.UseVisualStyleBackColor = False
        '
        'save1
        '
        Me.save1.BackColor = System.Drawing.Color.Lime
        Me.save1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save1.Location = New System.Drawing.Point(629, 18)
        Me.save1.Name = "save1"
        Me.save1.Size = New System.Drawing.Size(127, 74)
        Me.save1.TabIndex = 3012
        Me.save1.Text = "Save New"
        Me.save1.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(83, 379)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(101, 16)
        Me.Label29.TabIndex = 3015
        Me.Label29.Text = "Other Charge :"
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(95, 347)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 16)
        Me.Label30.TabIndex = 3014
        Me.Label30.Text = "Toll Charge :"
        Me.Label30.Visible = False
        '
        'graU
        '
        Me.graU.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graU.Location = New System.Drawing.Point(190, 376)
        Me.graU.Name = "graU"
        Me.graU.Size = New System.Drawing.Size(86, 22)
        Me.graU.TabIndex = 3009
        Me.graU.Text = "0"
        Me.graU.Visible = False
        '
        'delete1
        '
        Me.delete1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delete1.Location = New System.Drawing.Point(775, 18)
        Me.delete1.Name = "delete1"
        Me.delete1.Size = New System.Drawing.Size(96, 32)
        Me.delete1.TabIndex = 1626
        Me.delete1.Text = "Delete"
        Me.delete1.UseVisualStyleBackColor = False
        '
        'graL
        '
        Me.graL.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graL.Location = New System.Drawing.Point(190, 344)
        Me.graL.Name = "graL"
        Me.graL.Size = New System.Drawing.Size(86, 22)
        Me.graL.TabIndex = 3008
        Me.graL.Text = "0"
        Me.graL.Visible = False
        '
        'graF
        '
        Me.graF.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graF.Location = New System.Drawing.Point(190, 310)
        Me.graF.Name = "graF"
        Me.graF.Size = New System.Drawing.Size(86, 22)
        Me.graF.TabIndex = 3007
        Me.graF.Text = "0"
        Me.graF.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(42, 313)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(145, 16)
        Me.Label31.TabIndex = 3010
        Me.Label31.Text = "Freight Rate per Qtl. :"
        Me.Label31.Visible = False
        '
        'LoadRate
        '
        Me.LoadRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LoadRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadRate.Location = New System.Drawing.Point(224, 323)
        Me.LoadRate.Name = "LoadRate"
        Me.LoadRate.Size = New System.Drawing.Size(98, 47)
        Me.LoadRate.TabIndex = 1846
        Me.LoadRate.Text = "Load Rate, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if present."
        Me.LoadRate.UseVisualStyleBackColor = False
        Me.LoadRate.Visible = False
        '
        'govtGod
        '
        Me.govtGod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.govtGod.FormatString = "N0"
        Me.govtGod.FormattingEnabled = True
        Me.govtGod.Location = New System.Drawing.Point(126, 342)
        Me.govtGod.Name = "govtGod"
        Me.govtGod.Size = New System.Drawing.Size(210, 23)
        Me.govtGod.TabIndex = 3006
        Me.govtGod.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(172, 16)
        Me.Label18.TabIndex = 6035
        Me.Label18.Text = "Transfer From Location:"
        '
        'loc1
        '
        Me.loc1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc1.FormatString = "N0"
        Me.loc1.FormattingEnabled = True
        Me.loc1.Location = New System.Drawing.Point(191, 93)
        Me.loc1.Name = "loc1"
        Me.loc1.Size = New System.Drawing.Size(161, 24)
        Me.loc1.TabIndex = 3001
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(28, 333)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 32)
        Me.Label26.TabIndex = 1837
        Me.Label26.Text = "From Govt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Godown:"
        Me.Label26.Visible = False
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(191, 12)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(94, 24)
        Me.cNo.TabIndex = 1839
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(493, 12)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(103, 22)
        Me.cdat.TabIndex = 1837
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(389, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 16)
        Me.Label32.TabIndex = 1836
        Me.Label32.Text = "Transfer Date:"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(331, 13)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1841
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(98, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 16)
        Me.Label20.TabIndex = 1838
        Me.Label20.Text = "Transfer No:"
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(304, 13)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1840
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'iBy
        '
        Me.iBy.FormattingEnabled = True
        Me.iBy.Location = New System.Drawing.Point(466, 578)
        Me.iBy.Name = "iBy"
        Me.iBy.Size = New System.Drawing.Size(206, 21)
        Me.iBy.TabIndex = 6030
        Me.iBy.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(463, 559)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(139, 16)
        Me.Label19.TabIndex = 6028
        Me.Label19.Text = "Transfer Initiated By:"
        Me.Label19.Visible = False
        '
        'Tru1
        '
        Me.Tru1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tru1.FormatString = "N0"
        Me.Tru1.FormattingEnabled = True
        Me.Tru1.Location = New System.Drawing.Point(456, 528)
        Me.Tru1.Name = "Tru1"
        Me.Tru1.Size = New System.Drawing.Size(168, 23)
        Me.Tru1.TabIndex = 3005
        Me.Tru1.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(378, 531)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 16)
        Me.Label34.TabIndex = 1826
        Me.Label34.Text = "Truck No.:"
        Me.Label34.Visible = False
        '
        'loc2
        '
        Me.loc2.Enabled = False
        Me.loc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc2.FormatString = "N0"
        Me.loc2.FormattingEnabled = True
        Me.loc2.Location = New System.Drawing.Point(9, 34)
        Me.loc2.Name = "loc2"
        Me.loc2.Size = New System.Drawing.Size(162, 21)
        Me.loc2.TabIndex = 3001
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 16)
        Me.Label17.TabIndex = 1818
        Me.Label17.Text = "Transfer To Location"
        '
        'show1
        '
        Me.show1.BackColor = System.Drawing.Color.Yellow
        Me.show1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.show1.Location = New System.Drawing.Point(655, 531)
        Me.show1.Name = "show1"
        Me.show1.Size = New System.Drawing.Size(65, 25)
        Me.show1.TabIndex = 1627
        Me.show1.Text = "Display"
        Me.show1.UseVisualStyleBackColor = False
        Me.show1.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button10.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(451, 625)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(70, 59)
        Me.Button10.TabIndex = 3019
        Me.Button10.Text = "Detail Stock Check"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gold
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(576, 628)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 52)
        Me.Button2.TabIndex = 3018
        Me.Button2.Text = "Check Stock"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Silver
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(6, 513)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1193, 232)
        Me.dg1.TabIndex = 1817
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(320, 487)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 291
        Me.Label40.Text = "No. of Items:"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.new_inv)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1280, 36)
        Me.Panel2.TabIndex = 3017
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(424, 22)
        Me.Label8.TabIndex = 1619
        Me.Label8.Text = "Transfer from one Location to other Transfer"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(946, 3)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(73, 27)
        Me.Button9.TabIndex = 1311
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(862, 3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(77, 27)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(197, 523)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 23)
        Me.Button5.TabIndex = 1312
        Me.Button5.Text = "New Transfer"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(1032, 479)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(118, 27)
        Me.exp_excel.TabIndex = 3030
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.Visible = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(408, 485)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 3032
        Me.co.Text = "count"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(20, 485)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(271, 15)
        Me.Label9.TabIndex = 3033
        Me.Label9.Text = "To Delete Entry Double Click on Any Cell of Row"
        Me.Label9.UseWaitCursor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(166, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 15)
        Me.Label6.TabIndex = 224
        Me.Label6.Text = "Site Name"
        '
        'loc3
        '
        Me.loc3.FormattingEnabled = True
        Me.loc3.Location = New System.Drawing.Point(167, 140)
        Me.loc3.Name = "loc3"
        Me.loc3.Size = New System.Drawing.Size(113, 21)
        Me.loc3.TabIndex = 225
        '
        'sitebase
        '
        Me.sitebase.BackColor = System.Drawing.Color.Yellow
        Me.sitebase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sitebase.Location = New System.Drawing.Point(162, 173)
        Me.sitebase.Name = "sitebase"
        Me.sitebase.Size = New System.Drawing.Size(137, 27)
        Me.sitebase.TabIndex = 223
        Me.sitebase.Text = "Transfer for a Site"
        Me.sitebase.UseVisualStyleBackColor = False
        '
        'allM
        '
        Me.allM.BackColor = System.Drawing.Color.Yellow
        Me.allM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allM.Location = New System.Drawing.Point(13, 8)
        Me.allM.Name = "allM"
        Me.allM.Size = New System.Drawing.Size(137, 28)
        Me.allM.TabIndex = 222
        Me.allM.Text = "All  Transfer"
        Me.allM.UseVisualStyleBackColor = False
        '
        'Period
        '
        Me.Period.BackColor = System.Drawing.Color.Yellow
        Me.Period.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Period.Location = New System.Drawing.Point(13, 82)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(137, 29)
        Me.Period.TabIndex = 57
        Me.Period.Text = "Periodic Transfer"
        Me.Period.UseVisualStyleBackColor = False
        '
        'dat2
        '
        Me.dat2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat2.Location = New System.Drawing.Point(159, 48)
        Me.dat2.Name = "dat2"
        Me.dat2.Size = New System.Drawing.Size(99, 21)
        Me.dat2.TabIndex = 221
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(126, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 16)
        Me.Label39.TabIndex = 219
        Me.Label39.Text = "To"
        '
        'dat1
        '
        Me.dat1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dat1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dat1.Location = New System.Drawing.Point(17, 49)
        Me.dat1.Name = "dat1"
        Me.dat1.Size = New System.Drawing.Size(99, 21)
        Me.dat1.TabIndex = 220
        '
        'itemBase
        '
        Me.itemBase.BackColor = System.Drawing.Color.Yellow
        Me.itemBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemBase.Location = New System.Drawing.Point(13, 171)
        Me.itemBase.Name = "itemBase"
        Me.itemBase.Size = New System.Drawing.Size(137, 29)
        Me.itemBase.TabIndex = 56
        Me.itemBase.Text = "Transfer of an Item"
        Me.itemBase.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.poItem)
        Me.Panel3.Controls.Add(Me.allM)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.itemBase)
        Me.Panel3.Controls.Add(Me.loc3)
        Me.Panel3.Controls.Add(Me.dat1)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.sitebase)
        Me.Panel3.Controls.Add(Me.dat2)
        Me.Panel3.Controls.Add(Me.Period)
        Me.Panel3.Location = New System.Drawing.Point(781, 526)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(315, 211)
        Me.Panel3.TabIndex = 6026
        Me.Panel3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "Item Name"
        '
        'poItem
        '
        Me.poItem.FormattingEnabled = True
        Me.poItem.Location = New System.Drawing.Point(18, 140)
        Me.poItem.Name = "poItem"
        Me.poItem.Size = New System.Drawing.Size(126, 21)
        Me.poItem.TabIndex = 227
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(509, 485)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 6027
        Me.Label1.Text = "Total Quantity.:"
        '
        'woQty
        '
        Me.woQty.AutoSize = True
        Me.woQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woQty.ForeColor = System.Drawing.Color.Red
        Me.woQty.Location = New System.Drawing.Point(594, 485)
        Me.woQty.Name = "woQty"
        Me.woQty.Size = New System.Drawing.Size(42, 13)
        Me.woQty.TabIndex = 6028
        Me.woQty.Text = "woQty"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(791, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 16)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Item Remarks"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(704, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Quantity"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(626, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 16)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Unit"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uni1
        '
        Me.uni1.Enabled = False
        Me.uni1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni1.Location = New System.Drawing.Point(629, 36)
        Me.uni1.Name = "uni1"
        Me.uni1.Size = New System.Drawing.Size(61, 20)
        Me.uni1.TabIndex = 45
        '
        'qty1
        '
        Me.qty1.Enabled = False
        Me.qty1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty1.Location = New System.Drawing.Point(702, 36)
        Me.qty1.Name = "qty1"
        Me.qty1.Size = New System.Drawing.Size(73, 20)
        Me.qty1.TabIndex = 25
        Me.qty1.Text = "0"
        '
        'cnam1
        '
        Me.cnam1.Enabled = False
        Me.cnam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam1.FormattingEnabled = True
        Me.cnam1.Location = New System.Drawing.Point(178, 36)
        Me.cnam1.Name = "cnam1"
        Me.cnam1.Size = New System.Drawing.Size(297, 21)
        Me.cnam1.TabIndex = 43
        '
        'Rem1
        '
        Me.Rem1.Enabled = False
        Me.Rem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rem1.Location = New System.Drawing.Point(788, 33)
        Me.Rem1.Multiline = True
        Me.Rem1.Name = "Rem1"
        Me.Rem1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Rem1.Size = New System.Drawing.Size(167, 33)
        Me.Rem1.TabIndex = 25
        '
        'btnsave
        '
        Me.btnsave.BackColor = System.Drawing.Color.Lime
        Me.btnsave.Enabled = False
        Me.btnsave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave.ForeColor = System.Drawing.Color.Black
        Me.btnsave.Location = New System.Drawing.Point(1206, 210)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(72, 88)
        Me.btnsave.TabIndex = 132
        Me.btnsave.Text = "Save " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item"
        Me.btnsave.UseVisualStyleBackColor = False
        '
        'dele_item
        '
        Me.dele_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dele_item.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dele_item.ForeColor = System.Drawing.Color.Black
        Me.dele_item.Location = New System.Drawing.Point(992, 15)
        Me.dele_item.Name = "dele_item"
        Me.dele_item.Size = New System.Drawing.Size(93, 46)
        Me.dele_item.TabIndex = 132
        Me.dele_item.Text = "Delete Item"
        Me.dele_item.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(175, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Transfer Item Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'saveDocu
        '
        Me.saveDocu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.saveDocu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveDocu.Location = New System.Drawing.Point(157, 603)
        Me.saveDocu.Name = "saveDocu"
        Me.saveDocu.Size = New System.Drawing.Size(228, 34)
        Me.saveDocu.TabIndex = 6030
        Me.saveDocu.Text = "Display/Save Scan Transfer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "JPG files (*.jpg)|*.jpg"
        Me.saveDocu.UseVisualStyleBackColor = False
        Me.saveDocu.Visible = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(864, 480)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(141, 24)
        Me.dgSum.TabIndex = 6031
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        Me.dgSum.Visible = False
        '
        'tab1
        '
        Me.tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tab1.Controls.Add(Me.grnNo)
        Me.tab1.Controls.Add(Me.dele_item)
        Me.tab1.Controls.Add(Me.Label21)
        Me.tab1.Controls.Add(Me.Label3)
        Me.tab1.Controls.Add(Me.Label42)
        Me.tab1.Controls.Add(Me.qty1)
        Me.tab1.Controls.Add(Me.Label12)
        Me.tab1.Controls.Add(Me.Label27)
        Me.tab1.Controls.Add(Me.Rem1)
        Me.tab1.Controls.Add(Me.uni1)
        Me.tab1.Controls.Add(Me.cnam1)
        Me.tab1.Controls.Add(Me.loc2)
        Me.tab1.Controls.Add(Me.Label17)
        Me.tab1.Location = New System.Drawing.Point(6, 396)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(1193, 78)
        Me.tab1.TabIndex = 6032
        '
        'grnNo
        '
        Me.grnNo.Enabled = False
        Me.grnNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grnNo.Location = New System.Drawing.Point(486, 36)
        Me.grnNo.Name = "grnNo"
        Me.grnNo.Size = New System.Drawing.Size(133, 20)
        Me.grnNo.TabIndex = 6010
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(494, 13)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 6009
        Me.Label42.Text = "Item GRN No"
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(120, 186)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 6035
        Me.co2.Text = "count"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(9, 186)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(108, 16)
        Me.Label46.TabIndex = 6034
        Me.Label46.Text = "Stock Item List"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.dg2.Location = New System.Drawing.Point(7, 210)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(1192, 175)
        Me.dg2.TabIndex = 6033
        '
        'btnsaveItem
        '
        Me.btnsaveItem.BackColor = System.Drawing.Color.Lime
        Me.btnsaveItem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsaveItem.ForeColor = System.Drawing.Color.Black
        Me.btnsaveItem.Location = New System.Drawing.Point(297, 535)
        Me.btnsaveItem.Name = "btnsaveItem"
        Me.btnsaveItem.Size = New System.Drawing.Size(83, 28)
        Me.btnsaveItem.TabIndex = 6036
        Me.btnsaveItem.Text = "Save " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item"
        Me.btnsaveItem.UseVisualStyleBackColor = False
        Me.btnsaveItem.Visible = False
        '
        'SiteToSiteTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 749)
        Me.Controls.Add(Me.btnsaveItem)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.iBy)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.saveDocu)
        Me.Controls.Add(Me.Tru1)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.woQty)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.show1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lift)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label40)
        Me.Name = "SiteToSiteTransfer"
        Me.Text = "Contoso Builders"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.lift.ResumeLayout(False)
        Me.lift.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lift As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents graU As System.Windows.Forms.TextBox
    Friend WithEvents graL As System.Windows.Forms.TextBox
    Friend WithEvents graF As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tranUpdate As System.Windows.Forms.Button
    Friend WithEvents LoadRate As System.Windows.Forms.Button
    Friend WithEvents govtGod As System.Windows.Forms.ComboBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Tru1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents loc1 As System.Windows.Forms.ComboBox
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents show1 As System.Windows.Forms.Button
    Friend WithEvents delete1 As System.Windows.Forms.Button
    Friend WithEvents save1 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents loc2 As System.Windows.Forms.ComboBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents sitebase As System.Windows.Forms.Button
    Friend WithEvents allM As System.Windows.Forms.Button
    Friend WithEvents Period As System.Windows.Forms.Button
    Friend WithEvents dat2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dat1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents itemBase As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents loc3 As System.Windows.Forms.ComboBox
    Friend WithEvents printItem As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents woQty As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents uni1 As System.Windows.Forms.TextBox
    Friend WithEvents qty1 As System.Windows.Forms.TextBox
    Friend WithEvents cnam1 As System.Windows.Forms.ComboBox
    Friend WithEvents Rem1 As System.Windows.Forms.TextBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents dele_item As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tranRem As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents poItem As System.Windows.Forms.ComboBox
    Friend WithEvents saveDocu As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents iBy As System.Windows.Forms.ComboBox
    Friend WithEvents tab1 As System.Windows.Forms.Panel
    Friend WithEvents grnNo As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents RefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnsaveItem As System.Windows.Forms.Button
End Class
