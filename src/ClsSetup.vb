Public Class ClsSetup

End Class
