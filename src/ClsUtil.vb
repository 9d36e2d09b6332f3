Public Class ClsUtil

End Class
