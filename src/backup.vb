' Placeholder until its issue writes this form.
Public Class backup
    Inherits System.Windows.Forms.Form
End Class
