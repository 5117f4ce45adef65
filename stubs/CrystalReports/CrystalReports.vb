' Stand-in for the Crystal Reports runtime (a report renderer this machine cannot have). It holds
' only the types and members the program calls. No .rpt file is read: a report keeps the rows that
' SetDataSource hands it, the viewer lists them in a read-only grid under the report's class name,
' and Export writes them as tab-separated text to the DiskFileName given.
Imports System.ComponentModel
Imports System.IO

Namespace Global.CrystalDecisions.Shared
    Public Enum ExportDestinationType
        NoDestination
        DiskFile
    End Enum

    Public Enum ExportFormatType
        NoFormat
        PortableDocFormat
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section) From {New Section, New Section, New Section, New Section, New Section}
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly Property ExportOptions As New CrystalDecisions.Shared.ExportOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        ' The rows handed to SetDataSource.
        Public Property Rows As DataTable

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

        Public Sub SetDataSource(source As Object)
            ' Only a DataTable is accepted here. The Crystal Reports runtime also takes a DataSet
            ' or an IEnumerable, which this cast rejects with InvalidCastException.
            Rows = CType(source, DataTable)
        End Sub

        Public Sub Export()
            Dim disk = CType(ExportOptions.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions)
            ' ExportFormatType is never read, so text is written even when PortableDocFormat is
            ' set, where Crystal Reports would write a PDF.
            File.WriteAllText(disk.DiskFileName, AsText())
        End Sub

        Public Function AsText() As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(String.Join(vbTab, Rows.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each row As DataRow In Rows.Rows
                sb.AppendLine(String.Join(vbTab, row.ItemArray.Select(Function(v) v.ToString)))
            Next
            Return sb.ToString
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Public ReadOnly Title As New Label With {.Dock = DockStyle.Top, .Height = 24}
        Public ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private source As Object

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(Title)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        ''' <summary>
        ''' Stored but never applied, so the grid shows every row, whereas the Crystal viewer
        ''' filters the records by this formula.
        ''' </summary>
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Dim report = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If report IsNot Nothing Then
                    Title.Text = report.GetType.Name
                    Grid.DataSource = report.Rows
                End If
            End Set
        End Property
    End Class
End Namespace
