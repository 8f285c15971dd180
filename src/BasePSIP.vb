''' <summary>
''' The pests of one inspection, filled by BasePSI.irBasePlagas.
''' </summary>
Public Class BasePSIP

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BasePSI.Show()
        Me.Hide()
    End Sub

End Class
