''' <summary>
''' Shows the values of the selected grid cells, one per line, and their total, in t1.
''' </summary>
Public Class Sum_Display
End Class
