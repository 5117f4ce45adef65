''' <summary>
''' This class wraps the report PurchDetail1.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class PurchDetail1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchDetail1.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
