<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.EXITToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.COMPANYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrivalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryOrderHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdviceListEntryOrEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdviseListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JournalRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DayBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.use = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lab1 = New System.Windows.Forms.Label()
        Me.l1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cnam1 = New System.Windows.Forms.ComboBox()
        Me.poBase = New System.Windows.Forms.Button()
        Me.grnNo = New System.Windows.Forms.ComboBox()
        Me.pono = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grnBase = New System.Windows.Forms.Button()
        Me.Bt8 = New System.Windows.Forms.Button()
        Me.Bt7 = New System.Windows.Forms.Button()
        Me.Bt6 = New System.Windows.Forms.Button()
        Me.BtView = New System.Windows.Forms.Button()
        Me.Bt5 = New System.Windows.Forms.Button()
        Me.Bt4 = New System.Windows.Forms.Button()
        Me.Bt3 = New System.Windows.Forms.Button()
        Me.Bt2 = New System.Windows.Forms.Button()
        Me.Bt1 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EXITToolStripMenuItem1
        '
        Me.EXITToolStripMenuItem1.Name = "EXITToolStripMenuItem1"
        Me.EXITToolStripMenuItem1.Size = New System.Drawing.Size(76, 25)
        Me.EXITToolStripMenuItem1.Text = "&Logout"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Lime
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMPANYToolStripMenuItem, Me.DOToolStripMenuItem, Me.MemoToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.EXITToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1244, 29)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'COMPANYToolStripMenuItem
        '
        Me.COMPANYToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VoucherToolStripMenuItem})
        Me.COMPANYToolStripMenuItem.Name = "COMPANYToolStripMenuItem"
        Me.COMPANYToolStripMenuItem.Size = New System.Drawing.Size(63, 25)
        Me.COMPANYToolStripMenuItem.Text = "Entry"
        Me.COMPANYToolStripMenuItem.Visible = False
        '
        'VoucherToolStripMenuItem
        '
        Me.VoucherToolStripMenuItem.Name = "VoucherToolStripMenuItem"
        Me.VoucherToolStripMenuItem.Size = New System.Drawing.Size(132, 26)
        Me.VoucherToolStripMenuItem.Text = "Ledger"
        '
        'DOToolStripMenuItem
        '
        Me.DOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArrivalReportToolStripMenuItem, Me.DeliveryOrderHandleToolStripMenuItem})
        Me.DOToolStripMenuItem.Name = "DOToolStripMenuItem"
        Me.DOToolStripMenuItem.Size = New System.Drawing.Size(80, 25)
        Me.DOToolStripMenuItem.Text = "Reports"
        Me.DOToolStripMenuItem.Visible = False
        '
        'ArrivalReportToolStripMenuItem
        '
        Me.ArrivalReportToolStripMenuItem.Name = "ArrivalReportToolStripMenuItem"
        Me.ArrivalReportToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.ArrivalReportToolStripMenuItem.Text = "Profit && Loss A/c"
        '
        'DeliveryOrderHandleToolStripMenuItem
        '
        Me.DeliveryOrderHandleToolStripMenuItem.Name = "DeliveryOrderHandleToolStripMenuItem"
        Me.DeliveryOrderHandleToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.DeliveryOrderHandleToolStripMenuItem.Text = "Balance Sheet"
        '
        'MemoToolStripMenuItem
        '
        Me.MemoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdviceListEntryOrEditToolStripMenuItem, Me.BankBookToolStripMenuItem, Me.AdviseListToolStripMenuItem, Me.JournalRegisterToolStripMenuItem, Me.DayBookToolStripMenuItem})
        Me.MemoToolStripMenuItem.Name = "MemoToolStripMenuItem"
        Me.MemoToolStripMenuItem.Size = New System.Drawing.Size(135, 25)
        Me.MemoToolStripMenuItem.Text = "Account Books"
        Me.MemoToolStripMenuItem.Visible = False
        '
        'AdviceListEntryOrEditToolStripMenuItem
        '
        Me.AdviceListEntryOrEditToolStripMenuItem.Name = "AdviceListEntryOrEditToolStripMenuItem"
        Me.AdviceListEntryOrEditToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.AdviceListEntryOrEditToolStripMenuItem.Text = "Ledger"
        '
        'BankBookToolStripMenuItem
        '
        Me.BankBookToolStripMenuItem.Name = "BankBookToolStripMenuItem"
        Me.BankBookToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.BankBookToolStripMenuItem.Text = "Bank Book"
        '
        'AdviseListToolStripMenuItem
        '
        Me.AdviseListToolStripMenuItem.Name = "AdviseListToolStripMenuItem"
        Me.AdviseListToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.AdviseListToolStripMenuItem.Text = "Cash Book"
        '
        'JournalRegisterToolStripMenuItem
        '
        Me.JournalRegisterToolStripMenuItem.Name = "JournalRegisterToolStripMenuItem"
        Me.JournalRegisterToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.JournalRegisterToolStripMenuItem.Text = "Journal Register"
        Me.JournalRegisterToolStripMenuItem.Visible = False
        '
        'DayBookToolStripMenuItem
        '
        Me.DayBookToolStripMenuItem.Name = "DayBookToolStripMenuItem"
        Me.DayBookToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.DayBookToolStripMenuItem.Text = "Day Book"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserHandleToolStripMenuItem, Me.SupportToolStripMenuItem, Me.DataBackupToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.SaveSettingToolStripMenuItem, Me.CheckAppToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(62, 25)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'UserHandleToolStripMenuItem
        '
        Me.UserHandleToolStripMenuItem.Name = "UserHandleToolStripMenuItem"
        Me.UserHandleToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.UserHandleToolStripMenuItem.Text = "&User Handle"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.SupportToolStripMenuItem.Text = "&Support"
        '
        'DataBackupToolStripMenuItem
        '
        Me.DataBackupToolStripMenuItem.Name = "DataBackupToolStripMenuItem"
        Me.DataBackupToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.DataBackupToolStripMenuItem.Text = "&Data Backup"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.RefreshToolStripMenuItem.Visible = False
        '
        'SaveSettingToolStripMenuItem
        '
        Me.SaveSettingToolStripMenuItem.Name = "SaveSettingToolStripMenuItem"
        Me.SaveSettingToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.SaveSettingToolStripMenuItem.Text = "Save Setting"
        Me.SaveSettingToolStripMenuItem.Visible = False
        '
        'CheckAppToolStripMenuItem
        '
        Me.CheckAppToolStripMenuItem.Name = "CheckAppToolStripMenuItem"
        Me.CheckAppToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.CheckAppToolStripMenuItem.Text = "Check Apprroval Request"
        Me.CheckAppToolStripMenuItem.Visible = False
        '
        'use
        '
        Me.use.AutoSize = True
        Me.use.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.use.ForeColor = System.Drawing.Color.Red
        Me.use.Location = New System.Drawing.Point(1022, 67)
        Me.use.Name = "use"
        Me.use.Size = New System.Drawing.Size(120, 18)
        Me.use.TabIndex = 35
        Me.use.Text = "Current User : "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 636)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1244, 58)
        Me.Panel1.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(378, 37)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Example Constructions Co."
        '
        'lab1
        '
        Me.lab1.AutoSize = True
        Me.lab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab1.ForeColor = System.Drawing.Color.Black
        Me.lab1.Location = New System.Drawing.Point(729, 73)
        Me.lab1.Name = "lab1"
        Me.lab1.Size = New System.Drawing.Size(152, 20)
        Me.lab1.TabIndex = 43
        Me.lab1.Text = "Financial Period ::"
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l1.ForeColor = System.Drawing.Color.Black
        Me.l1.Location = New System.Drawing.Point(881, 73)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(105, 20)
        Me.l1.TabIndex = 41
        Me.l1.Text = "2019 - 2020"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.cnam1)
        Me.GroupBox1.Controls.Add(Me.poBase)
        Me.GroupBox1.Controls.Add(Me.grnNo)
        Me.GroupBox1.Controls.Add(Me.pono)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.grnBase)
        Me.GroupBox1.Controls.Add(Me.Bt8)
        Me.GroupBox1.Controls.Add(Me.Bt7)
        Me.GroupBox1.Controls.Add(Me.Bt6)
        Me.GroupBox1.Controls.Add(Me.BtView)
        Me.GroupBox1.Controls.Add(Me.Bt5)
        Me.GroupBox1.Controls.Add(Me.Bt4)
        Me.GroupBox1.Controls.Add(Me.Bt3)
        Me.GroupBox1.Controls.Add(Me.Bt2)
        Me.GroupBox1.Controls.Add(Me.Bt1)
        Me.GroupBox1.Controls.Add(Me.Button59)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button57)
        Me.GroupBox1.Controls.Add(Me.Button44)
        Me.GroupBox1.Controls.Add(Me.Button32)
        Me.GroupBox1.Controls.Add(Me.Button22)
        Me.GroupBox1.Controls.Add(Me.Button45)
        Me.GroupBox1.Controls.Add(Me.Button19)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(0, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1206, 534)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(1061, 182)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 25)
        Me.Button7.TabIndex = 6016
        Me.Button7.Text = "Reset"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1133, 209)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 42)
        Me.Button2.TabIndex = 6013
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(993, 255)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(126, 32)
        Me.Button1.TabIndex = 6012
        Me.Button1.Text = "Item Ledger"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(737, 203)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 16)
        Me.Label18.TabIndex = 6011
        Me.Label18.Text = "Item Name:"
        '
        'cnam1
        '
        Me.cnam1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam1.FormatString = "N0"
        Me.cnam1.FormattingEnabled = True
        Me.cnam1.Location = New System.Drawing.Point(735, 222)
        Me.cnam1.Name = "cnam1"
        Me.cnam1.Size = New System.Drawing.Size(383, 21)
        Me.cnam1.TabIndex = 6010
        '
        'poBase
        '
        Me.poBase.BackColor = System.Drawing.Color.Yellow
        Me.poBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.poBase.Location = New System.Drawing.Point(812, 81)
        Me.poBase.Name = "poBase"
        Me.poBase.Size = New System.Drawing.Size(132, 36)
        Me.poBase.TabIndex = 2389
        Me.poBase.Text = "PO Based"
        Me.poBase.UseVisualStyleBackColor = False
        '
        'grnNo
        '
        Me.grnNo.FormattingEnabled = True
        Me.grnNo.Location = New System.Drawing.Point(990, 41)
        Me.grnNo.Name = "grnNo"
        Me.grnNo.Size = New System.Drawing.Size(126, 21)
        Me.grnNo.TabIndex = 2388
        '
        'pono
        '
        Me.pono.FormattingEnabled = True
        Me.pono.Location = New System.Drawing.Point(812, 41)
        Me.pono.Name = "pono"
        Me.pono.Size = New System.Drawing.Size(132, 21)
        Me.pono.TabIndex = 2387
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(990, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 16)
        Me.Label5.TabIndex = 2386
        Me.Label5.Text = "GRN No.:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(809, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 2385
        Me.Label6.Text = "PO No.:"
        '
        'grnBase
        '
        Me.grnBase.BackColor = System.Drawing.Color.Yellow
        Me.grnBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grnBase.Location = New System.Drawing.Point(993, 81)
        Me.grnBase.Name = "grnBase"
        Me.grnBase.Size = New System.Drawing.Size(123, 36)
        Me.grnBase.TabIndex = 2384
        Me.grnBase.Text = "GRN Based"
        Me.grnBase.UseVisualStyleBackColor = False
        '
        'Bt8
        '
        Me.Bt8.BackColor = System.Drawing.Color.Yellow
        Me.Bt8.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt8.Location = New System.Drawing.Point(139, 384)
        Me.Bt8.Name = "Bt8"
        Me.Bt8.Size = New System.Drawing.Size(153, 44)
        Me.Bt8.TabIndex = 119
        Me.Bt8.Text = "Rack to Rack Transfer"
        Me.Bt8.UseVisualStyleBackColor = False
        Me.Bt8.Visible = False
        '
        'Bt7
        '
        Me.Bt7.BackColor = System.Drawing.Color.Yellow
        Me.Bt7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt7.Location = New System.Drawing.Point(139, 289)
        Me.Bt7.Name = "Bt7"
        Me.Bt7.Size = New System.Drawing.Size(153, 44)
        Me.Bt7.TabIndex = 118
        Me.Bt7.Text = "Issue Return"
        Me.Bt7.UseVisualStyleBackColor = False
        Me.Bt7.Visible = False
        '
        'Bt6
        '
        Me.Bt6.BackColor = System.Drawing.Color.Yellow
        Me.Bt6.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt6.Location = New System.Drawing.Point(139, 196)
        Me.Bt6.Name = "Bt6"
        Me.Bt6.Size = New System.Drawing.Size(153, 44)
        Me.Bt6.TabIndex = 117
        Me.Bt6.Text = "Purchase Return"
        Me.Bt6.UseVisualStyleBackColor = False
        Me.Bt6.Visible = False
        '
        'BtView
        '
        Me.BtView.BackColor = System.Drawing.Color.Yellow
        Me.BtView.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtView.Location = New System.Drawing.Point(139, 47)
        Me.BtView.Name = "BtView"
        Me.BtView.Size = New System.Drawing.Size(153, 44)
        Me.BtView.TabIndex = 116
        Me.BtView.Text = "Report                         ˅"
        Me.BtView.UseVisualStyleBackColor = False
        '
        'Bt5
        '
        Me.Bt5.BackColor = System.Drawing.Color.Yellow
        Me.Bt5.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt5.Location = New System.Drawing.Point(139, 432)
        Me.Bt5.Name = "Bt5"
        Me.Bt5.Size = New System.Drawing.Size(153, 44)
        Me.Bt5.TabIndex = 115
        Me.Bt5.Text = "Stock"
        Me.Bt5.UseVisualStyleBackColor = False
        Me.Bt5.Visible = False
        '
        'Bt4
        '
        Me.Bt4.BackColor = System.Drawing.Color.Yellow
        Me.Bt4.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt4.Location = New System.Drawing.Point(139, 336)
        Me.Bt4.Name = "Bt4"
        Me.Bt4.Size = New System.Drawing.Size(153, 44)
        Me.Bt4.TabIndex = 114
        Me.Bt4.Text = "Damage"
        Me.Bt4.UseVisualStyleBackColor = False
        Me.Bt4.Visible = False
        '
        'Bt3
        '
        Me.Bt3.BackColor = System.Drawing.Color.Yellow
        Me.Bt3.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt3.Location = New System.Drawing.Point(139, 243)
        Me.Bt3.Name = "Bt3"
        Me.Bt3.Size = New System.Drawing.Size(153, 44)
        Me.Bt3.TabIndex = 113
        Me.Bt3.Text = "Issue"
        Me.Bt3.UseVisualStyleBackColor = False
        Me.Bt3.Visible = False
        '
        'Bt2
        '
        Me.Bt2.BackColor = System.Drawing.Color.Yellow
        Me.Bt2.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt2.Location = New System.Drawing.Point(139, 147)
        Me.Bt2.Name = "Bt2"
        Me.Bt2.Size = New System.Drawing.Size(153, 44)
        Me.Bt2.TabIndex = 112
        Me.Bt2.Text = "Purchase"
        Me.Bt2.UseVisualStyleBackColor = False
        Me.Bt2.Visible = False
        '
        'Bt1
        '
        Me.Bt1.BackColor = System.Drawing.Color.Yellow
        Me.Bt1.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt1.Location = New System.Drawing.Point(139, 97)
        Me.Bt1.Name = "Bt1"
        Me.Bt1.Size = New System.Drawing.Size(153, 44)
        Me.Bt1.TabIndex = 111
        Me.Bt1.Text = "PO"
        Me.Bt1.UseVisualStyleBackColor = False
        Me.Bt1.Visible = False
        '
        'Button59
        '
        Me.Button59.BackColor = System.Drawing.Color.Cyan
        Me.Button59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.ForeColor = System.Drawing.Color.Black
        Me.Button59.Location = New System.Drawing.Point(433, 128)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(115, 59)
        Me.Button59.TabIndex = 110
        Me.Button59.Text = "Return Issue"
        Me.Button59.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(395, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 24)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Store Management"
        '
        'Button57
        '
        Me.Button57.BackColor = System.Drawing.Color.Cyan
        Me.Button57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.ForeColor = System.Drawing.Color.Black
        Me.Button57.Location = New System.Drawing.Point(433, 271)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(115, 59)
        Me.Button57.TabIndex = 57
        Me.Button57.Text = "Rack To Rack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Transfer"
        Me.Button57.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.Lime
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(554, 48)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(115, 69)
        Me.Button44.TabIndex = 44
        Me.Button44.Text = "Opening Balance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settings"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Lime
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(309, 128)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(115, 59)
        Me.Button32.TabIndex = 31
        Me.Button32.Text = "Purchase"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Lime
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(309, 198)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(115, 67)
        Me.Button22.TabIndex = 21
        Me.Button22.Text = "Return Purchase "
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.Color.Cyan
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.Color.Black
        Me.Button45.Location = New System.Drawing.Point(433, 194)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(115, 71)
        Me.Button45.TabIndex = 18
        Me.Button45.Text = "Damage Entry"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Cyan
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Location = New System.Drawing.Point(433, 48)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(115, 69)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "Issue "
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Lime
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(309, 48)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(115, 69)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Material " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Purchase Order (PO)"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(95, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 18)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Sample Road, Example Town-1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(709, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(279, 55)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "2025- 2026"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 29)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1244, 665)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1244, 694)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 694)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.lab1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.use)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Name = "MainMenu"
        Me.Text = "Example Constructions Co."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EXITToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents COMPANYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents use As System.Windows.Forms.Label
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryOrderHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviseListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListEntryOrEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrivalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lab1 As System.Windows.Forms.Label
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents VoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents BankBookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents DayBookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SaveSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents BtView As Button
    Friend WithEvents Bt5 As Button
    Friend WithEvents Bt4 As Button
    Friend WithEvents Bt3 As Button
    Friend WithEvents Bt2 As Button
    Friend WithEvents Bt1 As Button
    Friend WithEvents Bt6 As Button
    Friend WithEvents Bt7 As Button
    Friend WithEvents Bt8 As Button
    Public WithEvents poBase As Button
    Public WithEvents grnNo As ComboBox
    Public WithEvents pono As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Public WithEvents grnBase As Button
    Friend WithEvents Button2 As Button
    Public WithEvents Button1 As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents cnam1 As ComboBox
    Friend WithEvents Button7 As Button
End Class
