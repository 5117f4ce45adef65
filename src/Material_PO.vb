' Declares the designer-managed half of a Windows form: its control fields, a DataSet field,
' scratch string and integer fields, three string arrays, and a Dispose override. Control fields
' are declared WithEvents so handlers elsewhere in the partial class can attach through Handles
' clauses.
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Material_PO
    Inherits System.Windows.Forms.Form

    Dim qu, st As String
    Dim rs, i, r As Integer
    ''' <summary>
    ''' ds1 stays Nothing until some code assigns it, so reading its tables earlier would throw.
    ''' </summary>
    Dim ds1 As DataSet

    ''' <summary>
    ''' Visual Basic array bounds are upper indices rather than lengths, so u(10) holds 11 elements
    ''' (0 to 10), while t(9) and teen(9) hold 10 each (0 to 9).
    ''' </summary>
    Dim u(10) As String
    Dim t(9) As String
    Dim teen(9) As String
    Dim w As String

    ''' <summary>
    ''' InitializeComponent must run first so that the control fields exist before any other code on
    ''' the form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if releasing the
        ' components container throws.
        Try
            ' Managed components are released only when disposing is True; the Nothing check
            ' covers a form whose designer created no container.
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
    ''' Assigning a different control to any of these WithEvents fields moves its Handles-bound
    ''' event handlers to the new instance.
    ''' </summary>
    Friend WithEvents woQty As System.Windows.Forms.Label
    Friend WithEvents woGst As System.Windows.Forms.ComboBox
    Friend WithEvents woiSit As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents po_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents woSit As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sitebase As System.Windows.Forms.Button
    Friend WithEvents woInsp As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents saveDocu As System.Windows.Forms.Button
    Friend WithEvents iBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents SGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ttax As System.Windows.Forms.TextBox
    Friend WithEvents tamt As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents IGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents IGSTamt As System.Windows.Forms.TextBox
    Friend WithEvents SGSTamt As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CGSTamt As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tp2 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents net As System.Windows.Forms.TextBox
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
