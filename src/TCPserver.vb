Public Class TCPserver

End Class
