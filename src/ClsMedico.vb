Public Class ClsMedico

End Class
