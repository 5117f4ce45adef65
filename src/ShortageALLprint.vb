''' <summary>
''' This class wraps the report ShortageALLprint.rpt so the report can be loaded as a typed object.
''' </summary>
Public Class ShortageALLprint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "ShortageALLprint.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

End Class
