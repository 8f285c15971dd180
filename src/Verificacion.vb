Public Class Verificacion

End Class
