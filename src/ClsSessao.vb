Public Class ClsSessao

End Class
