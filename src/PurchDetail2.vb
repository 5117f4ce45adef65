''' <summary>
''' This class wraps the report PurchDetail2.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class PurchDetail2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchDetail2.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
