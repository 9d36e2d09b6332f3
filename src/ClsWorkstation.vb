Public Class ClsWorkstation

End Class
