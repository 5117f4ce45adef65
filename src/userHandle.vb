' Placeholder until its issue writes this form.
Public Class userHandle
    Inherits System.Windows.Forms.Form
End Class
