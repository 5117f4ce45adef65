' Holds the controls and form-level state of a Windows Forms dialog: buttons, text and combo
' boxes, date pickers, a data grid and a file-open dialog. The constructor runs
' InitializeComponent, which must happen before any control field is read, because each field
' stays Nothing until it is assigned. Declaring the controls WithEvents lets Handles clauses bind
' to their events. Dispose releases the component container and then the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as dsAdv run before this body, so that state already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is always disposed, even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, and managed components
            ' are left alone. The container can also be Nothing if no component was ever added to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents savePost As Button
    Friend WithEvents sit As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents posQ As TextBox
    Friend WithEvents delePost As Button
    Friend WithEvents yetQ As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents saveDocu As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents viewPO As Button
    Friend WithEvents Label30 As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents Label32 As Label
    Friend WithEvents tcsRat As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents tcsAmt As TextBox
    Friend WithEvents GTOT As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents po_Date As DateTimePicker
    Friend WithEvents Label37 As Label
    Friend WithEvents invDat As DateTimePicker
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents grnNo As TextBox
    Friend WithEvents RefNo As ComboBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents dg2 As DataGridView
    Friend WithEvents co2 As Label
    Friend WithEvents cmnts As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents ctim As TextBox
    Friend WithEvents crem As ComboBox
    Friend WithEvents scan As Button
    Friend WithEvents od1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label51 As Label
    Friend WithEvents IGSTamt As TextBox
    Friend WithEvents IGSTrat As TextBox
    Friend WithEvents Button8 As Button

    ''' <summary>
    ''' Each form instance gets its own empty DataSet.
    ''' </summary>
    Dim dsAdv As DataSet = New DataSet
    Dim pFlag As Integer
    ''' <summary>
    ''' These Public fields start at 0 and can be read or changed from outside the form.
    ''' </summary>
    Public totamt As Double = 0
    Public count As Integer = 0
    Public forma As String
    Public forma2 As String
    Public forma3 As String
    Dim TextToPrint As String = ""
    Public oi As String
    Public oiP As String
    Public oiR As String
    Public ff As String
    Public ffR As String
    Public OthChar As String
    Public OthAmt As String
End Class
