' Placeholder until its issue writes this form.
Public Class PurchaseReturnReport
    Inherits System.Windows.Forms.Form
End Class
