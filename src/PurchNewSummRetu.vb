''' <summary>
''' This class wraps the report PurchNewSummRetu.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class PurchNewSummRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchNewSummRetu.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
