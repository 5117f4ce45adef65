''' <summary>
''' Support dialog: shows the message set in mes and closes on the button.
''' </summary>
Public Class Developer

    Private Sub close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
