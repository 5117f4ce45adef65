<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommonExp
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
        Me.ti = New System.Windows.Forms.Label
        Me.lna = New System.Windows.Forms.Label
        Me.lnagrp = New System.Windows.Forms.Label
        Me.dche = New System.Windows.Forms.Label
        Me.rd11 = New System.Windows.Forms.RadioButton
        Me.rd22 = New System.Windows.Forms.RadioButton
        Me.rd33 = New System.Windows.Forms.RadioButton
        Me.rdBank = New System.Windows.Forms.RadioButton
        Me.rdOD = New System.Windows.Forms.RadioButton
        Me.rdSal = New System.Windows.Forms.RadioButton
        Me.common = New System.Windows.Forms.Panel
        Me.loan = New System.Windows.Forms.Panel
        Me.tax = New System.Windows.Forms.Panel
        Me.salary = New System.Windows.Forms.Panel
        Me.Depre = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'ti
        '
        Me.ti.Location = New System.Drawing.Point(12, 12)
        Me.ti.Size = New System.Drawing.Size(300, 20)
        Me.ti.Name = "ti"
        '
        'lna
        '
        Me.lna.Location = New System.Drawing.Point(12, 40)
        Me.lna.Size = New System.Drawing.Size(300, 20)
        Me.lna.Name = "lna"
        '
        'lnagrp
        '
        Me.lnagrp.Location = New System.Drawing.Point(12, 64)
        Me.lnagrp.Size = New System.Drawing.Size(300, 20)
        Me.lnagrp.Name = "lnagrp"
        '
        'dche
        '
        Me.dche.Location = New System.Drawing.Point(12, 88)
        Me.dche.Size = New System.Drawing.Size(300, 20)
        Me.dche.Name = "dche"
        '
        'rd11
        '
        Me.rd11.Location = New System.Drawing.Point(12, 112)
        Me.rd11.Size = New System.Drawing.Size(90, 20)
        Me.rd11.Text = "Cash"
        Me.rd11.Name = "rd11"
        '
        'rd22
        '
        Me.rd22.Location = New System.Drawing.Point(110, 112)
        Me.rd22.Size = New System.Drawing.Size(90, 20)
        Me.rd22.Text = "Bank"
        Me.rd22.Name = "rd22"
        '
        'rd33
        '
        Me.rd33.Location = New System.Drawing.Point(208, 112)
        Me.rd33.Size = New System.Drawing.Size(90, 20)
        Me.rd33.Text = "Credit"
        Me.rd33.Name = "rd33"
        '
        'rdBank
        '
        Me.rdBank.Location = New System.Drawing.Point(12, 136)
        Me.rdBank.Size = New System.Drawing.Size(90, 20)
        Me.rdBank.Text = "Bank"
        Me.rdBank.Name = "rdBank"
        '
        'rdOD
        '
        Me.rdOD.Location = New System.Drawing.Point(110, 136)
        Me.rdOD.Size = New System.Drawing.Size(90, 20)
        Me.rdOD.Text = "OD"
        Me.rdOD.Name = "rdOD"
        '
        'rdSal
        '
        Me.rdSal.Location = New System.Drawing.Point(208, 136)
        Me.rdSal.Size = New System.Drawing.Size(90, 20)
        Me.rdSal.Text = "Salary"
        Me.rdSal.Name = "rdSal"
        '
        'common
        '
        Me.common.Location = New System.Drawing.Point(12, 160)
        Me.common.Size = New System.Drawing.Size(90, 40)
        Me.common.Visible = False
        Me.common.Name = "common"
        '
        'loan
        '
        Me.loan.Location = New System.Drawing.Point(110, 160)
        Me.loan.Size = New System.Drawing.Size(90, 40)
        Me.loan.Visible = False
        Me.loan.Name = "loan"
        '
        'tax
        '
        Me.tax.Location = New System.Drawing.Point(208, 160)
        Me.tax.Size = New System.Drawing.Size(90, 40)
        Me.tax.Visible = False
        Me.tax.Name = "tax"
        '
        'salary
        '
        Me.salary.Location = New System.Drawing.Point(12, 204)
        Me.salary.Size = New System.Drawing.Size(90, 40)
        Me.salary.Visible = False
        Me.salary.Name = "salary"
        '
        'Depre
        '
        Me.Depre.Location = New System.Drawing.Point(110, 204)
        Me.Depre.Size = New System.Drawing.Size(90, 40)
        Me.Depre.Visible = False
        Me.Depre.Name = "Depre"
        '
        'CommonExp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.Depre)
        Me.Controls.Add(Me.salary)
        Me.Controls.Add(Me.tax)
        Me.Controls.Add(Me.loan)
        Me.Controls.Add(Me.common)
        Me.Controls.Add(Me.rdSal)
        Me.Controls.Add(Me.rdOD)
        Me.Controls.Add(Me.rdBank)
        Me.Controls.Add(Me.rd33)
        Me.Controls.Add(Me.rd22)
        Me.Controls.Add(Me.rd11)
        Me.Controls.Add(Me.dche)
        Me.Controls.Add(Me.lnagrp)
        Me.Controls.Add(Me.lna)
        Me.Controls.Add(Me.ti)
        Me.Name = "CommonExp"
        Me.Text = "Common Expenses"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ti As System.Windows.Forms.Label
    Friend WithEvents lna As System.Windows.Forms.Label
    Friend WithEvents lnagrp As System.Windows.Forms.Label
    Friend WithEvents dche As System.Windows.Forms.Label
    Friend WithEvents rd11 As System.Windows.Forms.RadioButton
    Friend WithEvents rd22 As System.Windows.Forms.RadioButton
    Friend WithEvents rd33 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBank As System.Windows.Forms.RadioButton
    Friend WithEvents rdOD As System.Windows.Forms.RadioButton
    Friend WithEvents rdSal As System.Windows.Forms.RadioButton
    Friend WithEvents common As System.Windows.Forms.Panel
    Friend WithEvents loan As System.Windows.Forms.Panel
    Friend WithEvents tax As System.Windows.Forms.Panel
    Friend WithEvents salary As System.Windows.Forms.Panel
    Friend WithEvents Depre As System.Windows.Forms.Panel
End Class
