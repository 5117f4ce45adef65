''' <summary>
''' Approval check; only a hidden menu opens it.
''' </summary>
Public Class ApproveCheck
End Class
