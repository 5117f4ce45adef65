<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetOpening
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
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.loc = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.comm = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.oqty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.odat = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.uni = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.rat = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CGSTrat = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.SGSTrat = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.IGSTrat = New System.Windows.Forms.TextBox
        Me.saveItem = New System.Windows.Forms.Button
        Me.deleItem = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'dg1
        '
        Me.dg1.Location = New System.Drawing.Point(12, 12)
        Me.dg1.Size = New System.Drawing.Size(640, 220)
        Me.dg1.ReadOnly = True
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.Name = "dg1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 243)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = "Location"
        Me.Label1.Name = "Label1"
        '
        'loc
        '
        Me.loc.Location = New System.Drawing.Point(110, 240)
        Me.loc.Size = New System.Drawing.Size(180, 21)
        Me.loc.Name = "loc"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 269)
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.Text = "Item"
        Me.Label2.Name = "Label2"
        '
        'comm
        '
        Me.comm.Location = New System.Drawing.Point(110, 266)
        Me.comm.Size = New System.Drawing.Size(180, 21)
        Me.comm.Name = "comm"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 295)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "Opening Qty"
        Me.Label3.Name = "Label3"
        '
        'oqty
        '
        Me.oqty.Location = New System.Drawing.Point(110, 292)
        Me.oqty.Size = New System.Drawing.Size(100, 20)
        Me.oqty.Text = "0"
        Me.oqty.Name = "oqty"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 321)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.Text = "Opening Date"
        Me.Label4.Name = "Label4"
        '
        'odat
        '
        Me.odat.Location = New System.Drawing.Point(110, 318)
        Me.odat.Size = New System.Drawing.Size(110, 20)
        Me.odat.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.odat.Name = "odat"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(330, 243)
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.Text = "Unit"
        Me.Label5.Name = "Label5"
        '
        'uni
        '
        Me.uni.Location = New System.Drawing.Point(430, 240)
        Me.uni.Size = New System.Drawing.Size(100, 20)
        Me.uni.Name = "uni"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(330, 269)
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.Text = "Rate"
        Me.Label6.Name = "Label6"
        '
        'rat
        '
        Me.rat.Location = New System.Drawing.Point(430, 266)
        Me.rat.Size = New System.Drawing.Size(100, 20)
        Me.rat.Text = "0"
        Me.rat.Name = "rat"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(330, 295)
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.Text = "CGST %"
        Me.Label7.Name = "Label7"
        '
        'CGSTrat
        '
        Me.CGSTrat.Location = New System.Drawing.Point(430, 292)
        Me.CGSTrat.Size = New System.Drawing.Size(100, 20)
        Me.CGSTrat.Text = "0"
        Me.CGSTrat.Name = "CGSTrat"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(330, 321)
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.Text = "SGST %"
        Me.Label8.Name = "Label8"
        '
        'SGSTrat
        '
        Me.SGSTrat.Location = New System.Drawing.Point(430, 318)
        Me.SGSTrat.Size = New System.Drawing.Size(100, 20)
        Me.SGSTrat.Text = "0"
        Me.SGSTrat.Name = "SGSTrat"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(330, 347)
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.Text = "IGST %"
        Me.Label9.Name = "Label9"
        '
        'IGSTrat
        '
        Me.IGSTrat.Location = New System.Drawing.Point(430, 344)
        Me.IGSTrat.Size = New System.Drawing.Size(100, 20)
        Me.IGSTrat.Text = "0"
        Me.IGSTrat.Name = "IGSTrat"
        '
        'saveItem
        '
        Me.saveItem.Location = New System.Drawing.Point(550, 240)
        Me.saveItem.Size = New System.Drawing.Size(100, 28)
        Me.saveItem.Text = "Save"
        Me.saveItem.Name = "saveItem"
        '
        'deleItem
        '
        Me.deleItem.Location = New System.Drawing.Point(550, 274)
        Me.deleItem.Size = New System.Drawing.Size(100, 28)
        Me.deleItem.Text = "Delete"
        Me.deleItem.Name = "deleItem"
        '
        'SetOpening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 380)
        Me.Controls.Add(Me.deleItem)
        Me.Controls.Add(Me.saveItem)
        Me.Controls.Add(Me.IGSTrat)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.SGSTrat)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CGSTrat)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.rat)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.uni)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.odat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.oqty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.comm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.loc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dg1)
        Me.Name = "SetOpening"
        Me.Text = "Opening Balance or Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents loc As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents oqty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents odat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uni As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rat As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents IGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents saveItem As System.Windows.Forms.Button
    Friend WithEvents deleItem As System.Windows.Forms.Button
End Class
