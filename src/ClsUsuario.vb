Public Class ClsUsuario

End Class
