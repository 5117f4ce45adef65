''' <summary>
''' This class wraps the report Issue_PrintRetu.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class Issue_PrintRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Issue_PrintRetu.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
