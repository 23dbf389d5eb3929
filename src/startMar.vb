Partial Public Class startMar

End Class
