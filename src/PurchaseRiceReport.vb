' Placeholder until its issue writes this form.
Public Class PurchaseRiceReport
    Inherits System.Windows.Forms.Form
End Class
