''' <summary>
''' Reorder levels; only a handler with no control opens it.
''' </summary>
Public Class Set_Reorder_Level
End Class
