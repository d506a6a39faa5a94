Public Class VIPDistance

End Class
