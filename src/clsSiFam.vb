Public Class clsSiFam

End Class
