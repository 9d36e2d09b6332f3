Public Class ClsPessoa

End Class
