' Placeholder until its issue writes this form.
Public Class login
    Inherits System.Windows.Forms.Form
End Class
