' Holds the designer-side part of a Windows Forms form: its shared fields, its constructor, its
' disposal logic and its control references. The constructor builds the controls through
' InitializeComponent before anything else can run. Dispose releases the designer's component
' container only when disposing explicitly, and it always hands off to the base form. The controls
' are declared WithEvents so that handlers with Handles clauses bind to them whenever a field is
' assigned.
Imports System.Data.SqlClient
Imports System.IO.TextReader
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

#Region "NEW"
    ''' <summary>
    ''' Dim at class level makes pFlag private, while the fields below are Public and readable by
    ''' any code holding the form instance. Numeric fields start at zero and strings at Nothing
    ''' unless an initializer is given.
    ''' </summary>
    Dim pFlag As Integer
    Public totamt As Double = 0.0, count As Integer = 0
    Public forma As String
    Public forma2 As String
    Public forma3 As String
    Dim TextToPrint As String = ""
    Public oi, oiP, oiR, ff, ffR As String
    Public OthChar, OthAmt As String

#End Region

    ''' <summary>
    ''' InitializeComponent must run first because it creates and assigns every WithEvents control.
    ''' Code touching those fields before this call would find them Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that MyBase.Dispose runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone. The Nothing check covers a form that never created a container.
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
    ''' Assigning a WithEvents field detaches the handlers from the old control and attaches them to
    ''' the new one, so replacing these controls at runtime keeps events wired.
    ''' </summary>
    Friend WithEvents sit As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents posQ As System.Windows.Forms.TextBox
    Friend WithEvents delePost As System.Windows.Forms.Button
    Friend WithEvents yetQ As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents saveDocu As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents viewPO As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tcsRat As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tcsAmt As System.Windows.Forms.TextBox
    Friend WithEvents GTOT As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents po_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents invDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents grnNo As System.Windows.Forms.TextBox
    Friend WithEvents RefNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents cmnts As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ctim As System.Windows.Forms.TextBox
    Friend WithEvents purQt As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents purdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents stat As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents crem As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents IGSTamt As System.Windows.Forms.TextBox
    Friend WithEvents IGSTrat As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents alrqty As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
End Class
