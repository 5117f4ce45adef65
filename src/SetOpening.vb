' Placeholder until its issue writes this form.
Public Class SetOpening
    Inherits System.Windows.Forms.Form
End Class
