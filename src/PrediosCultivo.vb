Public Class PrediosCultivo

End Class
