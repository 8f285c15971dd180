''' <summary>
''' Offers only a way back: MenuItem2 shows Login and hides this form.
''' </summary>
Public Class Transacciones

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Me.Hide()
    End Sub

End Class
