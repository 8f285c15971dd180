Public Class PSInsp

End Class
