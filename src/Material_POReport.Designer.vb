<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Material_POReport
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.allM = New System.Windows.Forms.Button
        Me.Period = New System.Windows.Forms.Button
        Me.woVen = New System.Windows.Forms.ComboBox
        Me.repo_supl = New System.Windows.Forms.Button
        Me.poItem = New System.Windows.Forms.ComboBox
        Me.itemBase = New System.Windows.Forms.Button
        Me.woSit = New System.Windows.Forms.ComboBox
        Me.sitebase = New System.Windows.Forms.Button
        Me.co = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "From"
        Me.Label1.Name = "Label1"
        '
        'dp1
        '
        Me.dp1.Location = New System.Drawing.Point(55, 12)
        Me.dp1.Size = New System.Drawing.Size(100, 20)
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dp1.Name = "dp1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(165, 15)
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.Text = "To"
        Me.Label2.Name = "Label2"
        '
        'dp2
        '
        Me.dp2.Location = New System.Drawing.Point(190, 12)
        Me.dp2.Size = New System.Drawing.Size(100, 20)
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dp2.Name = "dp2"
        '
        'allM
        '
        Me.allM.Location = New System.Drawing.Point(300, 10)
        Me.allM.Size = New System.Drawing.Size(90, 24)
        Me.allM.Text = "All PO"
        Me.allM.Name = "allM"
        '
        'Period
        '
        Me.Period.Location = New System.Drawing.Point(395, 10)
        Me.Period.Size = New System.Drawing.Size(90, 24)
        Me.Period.Text = "Period"
        Me.Period.Name = "Period"
        '
        'woVen
        '
        Me.woVen.Location = New System.Drawing.Point(12, 42)
        Me.woVen.Size = New System.Drawing.Size(180, 21)
        Me.woVen.Name = "woVen"
        '
        'repo_supl
        '
        Me.repo_supl.Location = New System.Drawing.Point(195, 40)
        Me.repo_supl.Size = New System.Drawing.Size(90, 24)
        Me.repo_supl.Text = "Vendor"
        Me.repo_supl.Name = "repo_supl"
        '
        'poItem
        '
        Me.poItem.Location = New System.Drawing.Point(300, 42)
        Me.poItem.Size = New System.Drawing.Size(180, 21)
        Me.poItem.Name = "poItem"
        '
        'itemBase
        '
        Me.itemBase.Location = New System.Drawing.Point(483, 40)
        Me.itemBase.Size = New System.Drawing.Size(90, 24)
        Me.itemBase.Text = "Item"
        Me.itemBase.Name = "itemBase"
        '
        'woSit
        '
        Me.woSit.Location = New System.Drawing.Point(590, 42)
        Me.woSit.Size = New System.Drawing.Size(180, 21)
        Me.woSit.Name = "woSit"
        '
        'sitebase
        '
        Me.sitebase.Location = New System.Drawing.Point(773, 40)
        Me.sitebase.Size = New System.Drawing.Size(90, 24)
        Me.sitebase.Text = "Site"
        Me.sitebase.Name = "sitebase"
        '
        'co
        '
        Me.co.Location = New System.Drawing.Point(500, 15)
        Me.co.Size = New System.Drawing.Size(80, 20)
        Me.co.Text = ""
        Me.co.Name = "co"
        '
        'dg1
        '
        Me.dg1.Location = New System.Drawing.Point(12, 72)
        Me.dg1.Size = New System.Drawing.Size(860, 400)
        Me.dg1.ReadOnly = True
        Me.dg1.Name = "dg1"
        '
        'Material_POReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(885, 485)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.sitebase)
        Me.Controls.Add(Me.woSit)
        Me.Controls.Add(Me.itemBase)
        Me.Controls.Add(Me.poItem)
        Me.Controls.Add(Me.repo_supl)
        Me.Controls.Add(Me.woVen)
        Me.Controls.Add(Me.Period)
        Me.Controls.Add(Me.allM)
        Me.Controls.Add(Me.dp2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dp1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Material_POReport"
        Me.Text = "PO Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents allM As System.Windows.Forms.Button
    Friend WithEvents Period As System.Windows.Forms.Button
    Friend WithEvents woVen As System.Windows.Forms.ComboBox
    Friend WithEvents repo_supl As System.Windows.Forms.Button
    Friend WithEvents poItem As System.Windows.Forms.ComboBox
    Friend WithEvents itemBase As System.Windows.Forms.Button
    Friend WithEvents woSit As System.Windows.Forms.ComboBox
    Friend WithEvents sitebase As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
