' Placeholder until its issue writes this form.
Public Class Material_POReport
    Inherits System.Windows.Forms.Form
End Class
