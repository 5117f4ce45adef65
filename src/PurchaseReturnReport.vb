''' <summary>
''' Purchase returns of a period, optionally of one vendor or one item: PurchaseRiceReport over
''' PurchaseMasterRetu and PurchaseItemRetu, with the reports PurALLRetu and PurSummRetu.
''' </summary>
Public Class PurchaseReturnReport
    Inherits PurchaseRiceReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        retu = "Retu"
    End Sub
End Class
