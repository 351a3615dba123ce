Partial Public Class FormIco

End Class
