''' <summary>
''' Declares three value-type records with no behaviour, copied on each assignment: a stock row, a
''' summary holding bag, quantity, rate and amount for four stages, and a positional eighteen-field
''' record.
''' </summary>
Structure NewStock
    Dim dat As String '1
    Dim pur As Double
    Dim iss As Double
    Dim bal As Double
    Dim des As String '2
    Dim loc As String '3
End Structure
Structure commNew
    Dim sdat As String
    Dim opeBag As Double
    Dim opeQty As Double
    Dim opeRat As Double
    Dim opeAmt As Double
    Dim purBag As Double
    Dim purQty As Double
    Dim purRat As Double
    Dim purAmt As Double
    Dim issBag As Double
    Dim issQty As Double
    Dim issRat As Double
    Dim issAmt As Double
    Dim cloBag As Double
    Dim cloQty As Double
    Dim cloRat As Double
    Dim cloAmt As Double
End Structure
''' <summary>
''' fd0 to fd17 mix String, Double and a final Integer, so code filling it must match each
''' position's type.
''' </summary>
Structure ledg
    Dim fd0 As String
    Dim fd1 As String
    Dim fd2 As String
    Dim fd3 As String
    Dim fd4 As String
    Dim fd5 As Double
    Dim fd6 As Double
    Dim fd7 As String
    Dim fd8 As String
    Dim fd9 As String
    Dim fd10 As Double
    Dim fd11 As Double
    Dim fd12 As Double
    Dim fd13 As String
    Dim fd14 As String
    Dim fd15 As String
    Dim fd16 As String
    Dim fd17 As Integer
End Structure
