' Declares the designer-side part of a Windows Forms form. It holds the form's control fields:
' buttons, labels, date pickers, a grid and a panel. Each field is declared WithEvents so that
' handlers can bind to it with Handles clauses. The class also disposes the designer's component
' container, and its constructor runs InitializeComponent before any other setup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on explicit disposal, not during finalization, and
            ' the Nothing check covers a form with no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves its Handles-bound
    ''' event handlers onto that new control.
    ''' </summary>
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents balSumm As System.Windows.Forms.Button
    Friend WithEvents balDetail As System.Windows.Forms.Button
    Friend WithEvents balALL As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents details As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents summery As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' arr(1) gives upper bound 1, so the array has two elements, at indices 0 and 1.
    ''' </summary>
    Dim endDat As String, arr(1) As String

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so it must come first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
