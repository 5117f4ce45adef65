''' <summary>
''' This class wraps the report Site_Print.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class Site_Print
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Site_Print.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
