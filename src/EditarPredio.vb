Public Class EditarPredio

End Class
