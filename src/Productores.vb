Public Class Productores

    Public Sub IrPredios()
    End Sub

End Class
